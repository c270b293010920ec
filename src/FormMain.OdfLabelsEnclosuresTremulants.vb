' Builds parts of an organ definition as tagged text blocks and appends them to FormODF.RTB, so
' blocks appear in the order the routines are called. The division labels come from the ticked
' checkboxes. The tremulant list is built by scanning the stopRank grid once per manual, and each
' manual whose rank tremulant IDs add up to more than zero gets a tremulant entry. Enclosure and
' tremulant entries first copy any forced screen position over the stored one, so they change
' shared manual and tremulant state as well as writing text. The save button only hands off to
' Save_the_ODF.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enclosure codes indexed by manual number and read by write_enclosure. It is declared without
    ''' a size, so it must be dimensioned to cover every index passed to write_enclosure, or
    ''' indexing it fails with a NullReferenceException.
    ''' </summary>
    Public swBoxID() As Object

    ''' <summary>
    ''' Writes one display label per ticked division, in a fixed order: Pedal, Great, Swell,
    ''' Positive, Choir. Each checkbox reads a fixed manual index from 0 to 4, so that index order
    ''' has to match how the manual array is filled.
    ''' </summary>
    Private Sub write_labels()
        ' Each block opens with a "--" separator line, takes its position from the matching manual
        ' entry, and leaves every CustomDisplay2 field empty. An unticked division writes nothing.
        If CheckBox_Add_Pedal.Checked = True Then
            FormODF.RTB.Text &= vbLf & "--"
            FormODF.RTB.Text &= vbLf & "<customdisplaylabel>"
            FormODF.RTB.Text &= vbLf & "<Name>PEDAL</Name>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_Text>PEDAL</CustomDisplay1_Text>"
            ' All five labels share the single labelstyle value, so changing it restyles every
            ' division label at once.
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_ControlStyleID>" & labelstyle & "</CustomDisplay1_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_X>" & manual(Pedal).labelPosX & "</CustomDisplay1_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_Y>" & manual(Pedal).labelPosY & "</CustomDisplay1_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_Text></CustomDisplay2_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_X></CustomDisplay2_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_Y></CustomDisplay2_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "</customdisplaylabel>"
        End If
        If CheckBox_Add_Great.Checked = True Then
            FormODF.RTB.Text &= vbLf & "--"
            FormODF.RTB.Text &= vbLf & "<customdisplaylabel>"
            FormODF.RTB.Text &= vbLf & "<Name>GREAT</Name>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_Text>GREAT</CustomDisplay1_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_ControlStyleID>" & labelstyle & "</CustomDisplay1_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_X>" & manual(Great).labelPosX & "</CustomDisplay1_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_Y>" & manual(Great).labelPosY & "</CustomDisplay1_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_Text></CustomDisplay2_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_X></CustomDisplay2_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_Y></CustomDisplay2_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "</customdisplaylabel>"
        End If
        If CheckBox_Add_Swell.Checked = True Then
            FormODF.RTB.Text &= vbLf & "--"
            FormODF.RTB.Text &= vbLf & "<customdisplaylabel>"
            FormODF.RTB.Text &= vbLf & "<Name>SWELL</Name>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_Text>SWELL</CustomDisplay1_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_ControlStyleID>" & labelstyle & "</CustomDisplay1_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_X>" & manual(Swell).labelPosX & "</CustomDisplay1_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_Y>" & manual(Swell).labelPosY & "</CustomDisplay1_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_Text></CustomDisplay2_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_X></CustomDisplay2_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_Y></CustomDisplay2_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "</customdisplaylabel>"
        End If
        If CheckBox_Add_Positive.Checked = True Then
            FormODF.RTB.Text &= vbLf & "--"
            FormODF.RTB.Text &= vbLf & "<customdisplaylabel>"
            FormODF.RTB.Text &= vbLf & "<Name>POSITIVE</Name>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_Text>POSITIVE</CustomDisplay1_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_ControlStyleID>" & labelstyle & "</CustomDisplay1_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_X>" & manual(Positive).labelPosX & "</CustomDisplay1_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_Y>" & manual(Positive).labelPosY & "</CustomDisplay1_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_Text></CustomDisplay2_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_X></CustomDisplay2_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_Y></CustomDisplay2_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "</customdisplaylabel>"
        End If
        If CheckBox_Add_Choir.Checked = True Then
            FormODF.RTB.Text &= vbLf & "--"
            FormODF.RTB.Text &= vbLf & "<customdisplaylabel>"
            FormODF.RTB.Text &= vbLf & "<Name>CHOIR</Name>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_Text>CHOIR</CustomDisplay1_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_ControlStyleID>" & labelstyle & "</CustomDisplay1_ControlStyleID>"
            ' The index here is the lowercase choir, used exactly as it stands.
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_X>" & manual(choir).labelPosX & "</CustomDisplay1_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_Y>" & manual(choir).labelPosY & "</CustomDisplay1_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_Text></CustomDisplay2_Text>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_X></CustomDisplay2_PosPixels_X>"
            FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_Y></CustomDisplay2_PosPixels_Y>"
            FormODF.RTB.Text &= vbLf & "</customdisplaylabel>"
        End If
    End Sub

    Private Sub search_tremulant()
        ' The loop counters are late-bound Object values. isFinded holds the running sum of
        ' tremulant IDs for one manual.
        Dim int_manual, int_rank As Object, isFinded As Integer
        ' The list wrapper is written before any checks, so when no manual qualifies the output is
        ' an empty ObjectList pair.
        FormODF.RTB.Text &= vbLf & "<ObjectList ObjectType = ""tremulant"">"

        For int_manual = 0 To nbr_of_manuals - 1
            ' The sum is reset for each manual, so one manual's ranks never count toward
            ' another's.
            isFinded = 0
            For int_rank = 0 To nbr_Of_Ranks - 1
                ' The decision rests on the total, not on any single ID. Ranks with IDs 0, 0 and 2
                ' give 2, and the tremulant is written. IDs of -1 and 1 give 0, and it is not.
                isFinded += stopRank(int_manual, int_rank).tremulantID
            Next int_rank
            If isFinded > 0 Then
                ' The result is stored on the manual as well as written, so later code can tell
                ' which manuals need a tremulant knob without rescanning the ranks.
                manual(int_manual).need_Tremulant_Knob = True
                write_tremulant(int_manual)
            Else
                ' The flag is cleared explicitly so that a true left from an earlier run does not
                ' survive when the ranks no longer need a tremulant.
                manual(int_manual).need_Tremulant_Knob = False
            End If
        Next int_manual

        FormODF.RTB.Text &= vbLf & "</ObjectList>"
    End Sub

    Private Sub write_enclosure(ByVal idxm As Object)
        ' Man is the Integer form of idxm and is used to index manual. swBoxID and the Name text
        ' use idxm directly.
        Dim Man As Integer = idxm
        ' A positive value in either forced coordinate replaces both stored ones. For example,
        ' forcedX 120 with forcedY 0 sets swellBoxX to 120 and swellBoxY to 0. The change stays in
        ' manual(Man) after this call.
        If manual(Man).swellBoxForcedX > 0 Or manual(Man).swellBoxForcedY > 0 Then
            manual(Man).swellBoxX = manual(Man).swellBoxForcedX
            manual(Man).swellBoxY = manual(Man).swellBoxForcedY
        End If
        FormODF.RTB.Text &= vbLf & "--"
        FormODF.RTB.Text &= vbLf & "<enclosure>"
        ' Here += behaves like &=, because the right-hand side is already a String built with &.
        FormODF.RTB.Text += vbLf & "<EnclosureCode>" & swBoxID(idxm) & "</EnclosureCode>"
        ' The name is "Exp." followed by the index, so index 2 gives "Exp.2".
        FormODF.RTB.Text += vbLf & "<Name>Exp." & idxm & "</Name>"
        FormODF.RTB.Text &= vbLf & "<EnableShutterInertiaModel>Y</EnableShutterInertiaModel>"
        FormODF.RTB.Text &= vbLf & "<WindModel_Enable>Y</WindModel_Enable>"
        FormODF.RTB.Text &= vbLf & "<WindModel_BoxPressureRisePctAtMaxLoadWhenClosed>2</WindModel_BoxPressureRisePctAtMaxLoadWhenClosed>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
        ' The enclosure control style is fixed at 3 and does not use labelstyle.
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_ControlStyleID>3</CustomDisplay1_ControlStyleID>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_X>" & manual(Man).swellBoxX & "</CustomDisplay1_PosPixels_X>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_Y>" & manual(Man).swellBoxY & "</CustomDisplay1_PosPixels_Y>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_X></CustomDisplay2_PosPixels_X>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_Y></CustomDisplay2_PosPixels_Y>"
        FormODF.RTB.Text &= vbLf & "</enclosure>"
        ' Only enclosure blocks end with two CRLF pairs, while every other line in this output is
        ' separated by a bare LF.
        FormODF.RTB.Text &= vbCrLf & vbCrLf
    End Sub

    ''' <summary>
    ''' Writes one tremulant entry for manual idxm. The code comes from manual(idxm).tremID, and the
    ''' display settings come from tremulant(idxm), so both arrays must cover the same index.
    ''' </summary>
    Private Sub write_tremulant(ByVal idxm As Object)
        Dim Man As Integer = idxm
        ' This uses the same forced-position rule as write_enclosure: either forced coordinate
        ' above zero overwrites both x and y in tremulant(Man), and the overwrite persists.
        If tremulant(Man).forcedX > 0 Or tremulant(Man).forcedY > 0 Then
            tremulant(Man).x = tremulant(Man).forcedX
            tremulant(Man).y = tremulant(Man).forcedY
        End If
        FormODF.RTB.Text &= vbLf & "--"
        FormODF.RTB.Text &= vbLf & "<tremulant>"
        FormODF.RTB.Text &= vbLf & "<TremulantCode>" & manual(Man).tremID & "</TremulantCode>"
        ' The index is appended to the name, so manual 1 gives "Tremulant 1". Every entry still
        ' shows the same DisplayName and display text.
        FormODF.RTB.Text += vbLf & "<Name>Tremulant " & idxm & "</Name>"
        FormODF.RTB.Text &= vbLf & "<DisplayName>TREMULANT</DisplayName>"
        FormODF.RTB.Text &= vbLf & "<DefaultToEngaged>N</DefaultToEngaged>"
        FormODF.RTB.Text &= vbLf & "<SwitchIsLatching>Y</SwitchIsLatching>"
        FormODF.RTB.Text &= vbLf & "<StoreInDivisionalCombinations>Y</StoreInDivisionalCombinations>"
        FormODF.RTB.Text &= vbLf & "<StoreInGeneralCombinations>Y</StoreInGeneralCombinations>"
        FormODF.RTB.Text &= vbLf & "<AccessibleForMIDIInputAndOutput>Y</AccessibleForMIDIInputAndOutput>"
        FormODF.RTB.Text &= vbLf & "<TremulantCodeFromWhichToCopyState></TremulantCodeFromWhichToCopyState>"
        ' The frequency is the only tremulant setting taken per manual. The randomisation
        ' percentages below it are fixed at 15.
        FormODF.RTB.Text &= vbLf & "<FrequencyHz>" & manual(Man).tremulantFreq & "</FrequencyHz>"
        FormODF.RTB.Text &= vbLf & "<MaxFrequencyRandomisationPct>15</MaxFrequencyRandomisationPct>"
        FormODF.RTB.Text &= vbLf & "<MaxDepthRandomisationPct>15</MaxDepthRandomisationPct>"
        FormODF.RTB.Text &= vbLf & "<PercussiveEngagingSoundEffect_RankID></PercussiveEngagingSoundEffect_RankID>"
        FormODF.RTB.Text &= vbLf & "<PercussiveEngagingSoundEffect_MIDINoteNumber>0</PercussiveEngagingSoundEffect_MIDINoteNumber>"
        FormODF.RTB.Text &= vbLf & "<PercussiveDisengagingSoundEffect_RankID></PercussiveDisengagingSoundEffect_RankID>"
        FormODF.RTB.Text &= vbLf & "<PercussiveDisengagingSoundEffect_MIDINoteNumber>0</PercussiveDisengagingSoundEffect_MIDINoteNumber>"
        FormODF.RTB.Text &= vbLf & "<SustainingSoundEffect_RankID></SustainingSoundEffect_RankID>"
        FormODF.RTB.Text &= vbLf & "<SustainingSoundEffect_MIDINoteNumber>0</SustainingSoundEffect_MIDINoteNumber>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_Text>TREMULANT</CustomDisplay1_Text>"
        ' tremulant(idxm) is the same element as tremulant(Man) once the index is converted, so
        ' the forced position applied above is the one written here.
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_ControlStyleID>" & tremulant(idxm).controlStyleID & "</CustomDisplay1_ControlStyleID>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_X>" & tremulant(idxm).x & "</CustomDisplay1_PosPixels_X>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay1_PosPixels_Y>" & tremulant(idxm).y & "</CustomDisplay1_PosPixels_Y>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_Text></CustomDisplay2_Text>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
        ' Unlike the label and enclosure blocks, which leave these empty, tremulant entries write
        ' 0 for the second display's position.
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_X>0</CustomDisplay2_PosPixels_X>"
        FormODF.RTB.Text &= vbLf & "<CustomDisplay2_PosPixels_Y>0</CustomDisplay2_PosPixels_Y>"
        FormODF.RTB.Text &= vbLf & "</tremulant>"
    End Sub

    Private Sub Button_Save_ODF_Click(ByVal sender As System.Object,
                                      ByVal e As System.EventArgs) Handles Button_Save_ODF.Click
        ' The click does no writing of its own and passes all the work to Save_the_ODF.
        Save_the_ODF()
    End Sub

End Class
