' Builds the text of the ODF data by appending XML-style elements to FormODF's rich text box,
' which acts as the output buffer. One routine writes a block for a single required package and
' the other writes a block for a single manual's division. Neither routine clears or reorders the
' text, so the order in which callers invoke them is the order of the blocks in the output.
' write_required can also switch off ODF saving on this form and on FormODF. write_division writes
' any forced coordinates back into structures.manual before emitting them, so code that reads that
' manual later sees the adjusted positions.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' idxrq indexes the parallel arrays PackageID, packageName, packageShortName, SupplierID,
    ''' SupplierName and MinimumVersion, so each of them needs an entry at that index. Each value is
    ''' concatenated between its tags as it stands.
    ''' </summary>
    Private Sub write_required(ByVal idxrq) 'Writes the ODF data arising from a single row in the "Required Packages" grid.
        ' Every step reads the whole current RTB.Text and assigns it back with one more element
        ' appended. The new block therefore always lands after anything already written. Elements
        ' are separated by a line feed only.
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<requiredinstallationpackage>"
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<InstallationPackageID>" & PackageID(idxrq) & "</InstallationPackageID>"
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<Name>" & packageName(idxrq) & "</Name>"
        FormODF.RTB.Text = FormODF.RTB.Text + (vbLf & "<ShortName>" & packageShortName(idxrq) & "</ShortName>")
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<PackageSupplierID>" & SupplierID(idxrq) & "</PackageSupplierID>"
        FormODF.RTB.Text = FormODF.RTB.Text + (vbLf & "<SupplierName>" & SupplierName(idxrq) & "</SupplierName>")
        FormODF.RTB.Text = FormODF.RTB.Text + (vbLf & "<MinimumPackageVersion>" & MinimumVersion(idxrq) & "</MinimumPackageVersion>")
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "</requiredinstallationpackage>"
        ' Two CRLF pairs follow the closing tag, leaving a blank gap before whatever block is
        ' appended next.
        FormODF.RTB.Text = FormODF.RTB.Text & vbCrLf & vbCrLf
        ' This check only runs when structures.registred is False, because AndAlso skips it
        ' otherwise. The plain And operators evaluate all three comparisons, so the test is true
        ' only when the ID matches none of 1, 10 and 1154. For example, ID 10 makes the second
        ' comparison false and nothing is disabled, while ID 5 makes all three true and saving is
        ' switched off.
        If structures.registred = False _
            AndAlso (PackageID(idxrq) <> 1 _
            And PackageID(idxrq) <> 10 _
            And PackageID(idxrq) <> 1154) Then
            ' The custom sampleset flag and both Save buttons are turned off together. Nothing in
            ' this method turns them back on, so one qualifying package is enough to leave saving
            ' disabled even if later packages pass the check.
            structures.allowCustomSamplesetODF = False
            Button_Save_ODF.Enabled = False
            FormODF.Button_Save_ODF.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' diviCode is a zero-based index into structures.manual. name, sName and style are written out
    ''' verbatim. Apart from the forced-position overrides below, every value comes from the manual
    ''' entry, from structures.divisionalStyle or from fixed text.
    ''' </summary>
    Private Sub write_division(ByVal diviCode, ByVal name, ByVal sName, ByVal style, ByVal yPosKbd) 'Writes the ODF data for a single manual
        Dim i As Integer = diviCode
        ' A positive forcedX overrides the stored keyboard X and recomputes the divisional row
        ' from it, at 30 pixels per divisional. For example, forcedX 100 with 4 divisionals gives
        ' x 100, divisionalsPosX1 100 and divisionalsPosX2 220. A forcedX of zero or less leaves
        ' the stored x and divisional positions untouched.
        If structures.manual(i).forcedX > 0 Then
            structures.manual(i).x = structures.manual(i).forcedX
            structures.manual(i).divisionalsPosX1 = structures.manual(i).x
            structures.manual(i).divisionalsPosX2 = structures.manual(i).x + _
                30 * structures.manual(diviCode).numberOfDivisionals
        End If
        ' A positive forcedY moves the keyboard and places the divisional row 40 pixels below it.
        ' For example, forcedY 300 gives y 300 and divisionalsPosY 340.
        If structures.manual(i).forcedY > 0 Then
            structures.manual(i).y = structures.manual(i).forcedY
            structures.manual(i).divisionalsPosY = structures.manual(i).y + 40
        End If
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<division>"
        ' The zero-based manual index becomes a one-based code, so manual(0) is written as
        ' DivisionCode 1.
        FormODF.RTB.Text = FormODF.RTB.Text + (vbLf & "<DivisionCode>" & (diviCode + 1) & "</DivisionCode>")
        FormODF.RTB.Text = FormODF.RTB.Text + (vbLf & "<Name>" & name & "</Name>")
        FormODF.RTB.Text = FormODF.RTB.Text + (vbLf & "<ShortName>" & sName & "</ShortName>")
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<NumberOfKeys>" & structures.manual(i).numberOfKeys & "</NumberOfKeys>"
        ' The first key is always MIDI note 36 whatever the manual. Only the number of keys
        ' varies, taken from numberOfKeys.
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<MIDINoteNumOfFirstKey>36</MIDINoteNumOfFirstKey>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<NumberOfKeyActionNodesIfDifferentFromNumberOfKeys>0</NumberOfKeyActionNodesIfDifferentFromNumberOfKeys>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<MIDINoteNumOfFirstKeyActionNodeIfDifferentFromFirstKey>0</MIDINoteNumOfFirstKeyActionNodeIfDifferentFromFirstKey>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<AccessibleForMIDIInputAndOutput>Y</AccessibleForMIDIInputAndOutput>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<WindModel_EnableWindModel>Y</WindModel_EnableWindModel>"
        ' These wind model figures are fixed text, so every division receives the same reservoir
        ' volume, table area, damping and pressure drop.
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<WindModel_TotalResrvrAndWndchstVolMetresCubed>2</WindModel_TotalResrvrAndWndchstVolMetresCubed>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<WindModel_AreaOfReservoirTableMetresSquared>1.8</WindModel_AreaOfReservoirTableMetresSquared>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<WindModel_ResrvrBellowsPositiveDampingCoeff>25</WindModel_ResrvrBellowsPositiveDampingCoeff>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<WindModel_WindchestPressureDropPctAtMaxLoad>2</WindModel_WindchestPressureDropPctAtMaxLoad>"
        ' The key action noise rank IDs are written as empty elements and random note choice as N
        ' for every division.
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<PercussiveEngagingKeyActionNoise_RankID></PercussiveEngagingKeyActionNoise_RankID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<PercussiveEngagingKeyActionNoise_ChooseMIDINoteNumRandomly>N</PercussiveEngagingKeyActionNoise_ChooseMIDINoteNumRandomly>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<PercussiveDisengagingKeyActionNoise_RankID></PercussiveDisengagingKeyActionNoise_RankID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<PercussiveDisengagingKeyActionNoise_ChooseMIDINoteNumRandomly>N</PercussiveDisengagingKeyActionNoise_ChooseMIDINoteNumRandomly>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<SustainingKeyActionNoise_RankID></SustainingKeyActionNoise_RankID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<SustainingKeyActionNoise_ChooseMIDINoteNumberRandomly>N</SustainingKeyActionNoise_ChooseMIDINoteNumberRandomly>"
        ' Divisional pistons are emitted only for a manual that has at least one. Their control
        ' style comes from the single structures.divisionalStyle value shared by all manuals.
        If structures.manual(i).numberOfDivisionals > 0 Then
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_DisplayPageID>1</CustomDisplay1_Divisionals_DisplayPageID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Divisionals_NumberDisplayed>" & structures.manual(i).numberOfDivisionals & "</CustomDisplay1_Divisionals_NumberDisplayed>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Divisionals_ControlStyleID>" & structures.divisionalStyle & "</CustomDisplay1_Divisionals_ControlStyleID>"
            ' The first and last pistons share divisionalsPosY, so the pistons sit on one
            ' horizontal row running from divisionalsPosX1 to divisionalsPosX2.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Divisionals_FirstDisplayedPistonPos_X>" & structures.manual(i).divisionalsPosX1 & "</CustomDisplay1_Divisionals_FirstDisplayedPistonPos_X>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Divisionals_FirstDisplayedPistonPos_Y>" & structures.manual(i).divisionalsPosY & "</CustomDisplay1_Divisionals_FirstDisplayedPistonPos_Y>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Divisionals_LastDisplayedPistonPos_X>" & structures.manual(i).divisionalsPosX2 & "</CustomDisplay1_Divisionals_LastDisplayedPistonPos_X>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Divisionals_LastDisplayedPistonPos_Y>" & structures.manual(i).divisionalsPosY & "</CustomDisplay1_Divisionals_LastDisplayedPistonPos_Y>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_DivisionalCancel_DisplayPageID>1</CustomDisplay1_DivisionalCancel_DisplayPageID>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_DivisionalCancel_Text>C</CustomDisplay1_DivisionalCancel_Text>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_DivisionalCancel_ControlStyleID>" & structures.divisionalStyle & "</CustomDisplay1_DivisionalCancel_ControlStyleID>"
            ' Here + binds tighter than &, so 30 is added to divisionalsPosX2 numerically before
            ' the result is concatenated. With divisionalsPosX2 at 220, the cancel piston is
            ' written at X 250 on the same Y as the row.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_DivisionalCancel_PosPixels_X>" & structures.manual(i).divisionalsPosX2 + 30 & "</CustomDisplay1_DivisionalCancel_PosPixels_X>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_DivisionalCancel_PosPixels_Y>" & structures.manual(i).divisionalsPosY & "</CustomDisplay1_DivisionalCancel_PosPixels_Y>"
        Else
            ' A manual without divisionals still gets the same set of tags, with empty values and
            ' a count of 0, so every division block has an identical element list.
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_DisplayPageID></CustomDisplay1_Divisionals_DisplayPageID>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_NumberDisplayed>0</CustomDisplay1_Divisionals_NumberDisplayed>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_ControlStyleID></CustomDisplay1_Divisionals_ControlStyleID>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_FirstDisplayedPistonPos_X></CustomDisplay1_Divisionals_FirstDisplayedPistonPos_X>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_FirstDisplayedPistonPos_Y></CustomDisplay1_Divisionals_FirstDisplayedPistonPos_Y>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_LastDisplayedPistonPos_X></CustomDisplay1_Divisionals_LastDisplayedPistonPos_X>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Divisionals_LastDisplayedPistonPos_Y></CustomDisplay1_Divisionals_LastDisplayedPistonPos_Y>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_DivisionalCancel_DisplayPageID></CustomDisplay1_DivisionalCancel_DisplayPageID>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_DivisionalCancel_Text></CustomDisplay1_DivisionalCancel_Text>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_DivisionalCancel_ControlStyleID></CustomDisplay1_DivisionalCancel_ControlStyleID>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_DivisionalCancel_PosPixels_X></CustomDisplay1_DivisionalCancel_PosPixels_X>"
            FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_DivisionalCancel_PosPixels_Y></CustomDisplay1_DivisionalCancel_PosPixels_Y>"
        End If
        ' The keyboard is always placed on display page 1 at the manual's x and y. Those may have
        ' just been replaced by the forced values above.
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay1_Keyboard_DisplayPageID>1</CustomDisplay1_Keyboard_DisplayPageID>"
        FormODF.RTB.Text = FormODF.RTB.Text + (vbLf & "<CustomDisplay1_Keyboard_KeyboardStyleID>" & style & "</CustomDisplay1_Keyboard_KeyboardStyleID>")
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Keyboard_PosPixels_X>" & structures.manual(i).x & "</CustomDisplay1_Keyboard_PosPixels_X>"
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Keyboard_PosPixels_Y>" & structures.manual(i).y & "</CustomDisplay1_Keyboard_PosPixels_Y>"
        ' The second custom display is written with blank or zero values for every division,
        ' whatever the manual's settings.
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Divisionals_DisplayPageID></CustomDisplay2_Divisionals_DisplayPageID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Divisionals_NumberDisplayed>0</CustomDisplay2_Divisionals_NumberDisplayed>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Divisionals_ControlStyleID></CustomDisplay2_Divisionals_ControlStyleID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Divisionals_FirstDisplayedPistonPos_X>0</CustomDisplay2_Divisionals_FirstDisplayedPistonPos_X>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Divisionals_FirstDisplayedPistonPos_Y>0</CustomDisplay2_Divisionals_FirstDisplayedPistonPos_Y>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Divisionals_LastDisplayedPistonPos_X>0</CustomDisplay2_Divisionals_LastDisplayedPistonPos_X>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Divisionals_LastDisplayedPistonPos_Y>0</CustomDisplay2_Divisionals_LastDisplayedPistonPos_Y>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_DivisionalCancel_DisplayPageID></CustomDisplay2_DivisionalCancel_DisplayPageID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_DivisionalCancel_Text></CustomDisplay2_DivisionalCancel_Text>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_DivisionalCancel_ControlStyleID></CustomDisplay2_DivisionalCancel_ControlStyleID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_DivisionalCancel_PosPixels_X>0</CustomDisplay2_DivisionalCancel_PosPixels_X>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_DivisionalCancel_PosPixels_Y>0</CustomDisplay2_DivisionalCancel_PosPixels_Y>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Keyboard_DisplayPageID></CustomDisplay2_Keyboard_DisplayPageID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Keyboard_KeyboardStyleID></CustomDisplay2_Keyboard_KeyboardStyleID>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Keyboard_PosPixels_X>0</CustomDisplay2_Keyboard_PosPixels_X>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "<CustomDisplay2_Keyboard_PosPixels_Y>0</CustomDisplay2_Keyboard_PosPixels_Y>"
        ' Unlike a required package block, a division ends with a single CRLF.
        FormODF.RTB.Text = FormODF.RTB.Text + vbLf + "</division>"
        FormODF.RTB.Text = FormODF.RTB.Text + vbCrLf
    End Sub

End Class
