' Builds a custom organ description as sectioned key=value text inside the RTBox control and
' writes that text to a .COD file; it also ties stops on the active manual to that manual's swell
' box. Saving runs from one handler through five writers in a fixed order and then the save
' dialog. The first writer resets RTBox.Text and the others only append, so the header writer must
' run first and the sections appear in call order. The enclosure code shares stopRank with the
' stop writer, indexed by activeManual and activeRank, so the enclosure set here is what
' write_stopranks_settings later saves.
Partial Public Class FormMain
    Inherits Form


    ''' <summary>
    ''' For the active rank, when the active manual is Swell, Positive or choir and that manual's
    ''' "all enclosed" menu item is checked, the stop gets the manual's swell box ID and the
    ''' checkbox is ticked. Ticking a box that was clear raises CheckedChanged, which assigns the
    ''' same ID again and also updates LabelEnclosure and NumericSwellBox. On any other manual, or
    ''' with the menu item clear, nothing changes.
    ''' </summary>
    Private Sub enclose_active_stops()
        Dim m, mstoprank As Integer
        m = CInt(activeManual)
        mstoprank = CInt(activeRank)
        If menuAllSwellEnclosed.Checked And activeManual = Swell Then
            stopRank(m, mstoprank).enclosure = swBoxID(activeManual)
            CheckBoxIsEnclosed.Checked = True
            CheckBoxIsEnclosed.Refresh()
        End If
        If menuAllPositiveEnclosed.Checked And activeManual = Positive _
         Then
            stopRank(m, mstoprank).enclosure = swBoxID(activeManual)
            CheckBoxIsEnclosed.Checked = True
            CheckBoxIsEnclosed.Refresh()
        End If
        If menuAllChoirEnclosed.Checked And activeManual = choir Then
            stopRank(m, mstoprank).enclosure = swBoxID(activeManual)
            CheckBoxIsEnclosed.Checked = True
            CheckBoxIsEnclosed.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Only the checked state is handled; clearing the box leaves the stop's enclosure, the label
    ''' and NumericSwellBox as they were.
    ''' </summary>
    Private Sub CheckBoxIsEnclosed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxIsEnclosed.CheckedChanged
        Dim m, i As Integer
        If CheckBoxIsEnclosed.Checked = True Then
            m = CInt(activeManual)
            i = CInt(activeRank)
            stopRank(m, i).enclosure = swBoxID(activeManual)
            LabelEnclosure.Text = swBoxID(activeManual)
            NumericSwellBox.Enabled = True
            ' An enabled swell box number is kept at 1 or more: a value of 0 becomes 1, while 3
            ' stays 3.
            If NumericSwellBox.Value = 0 Then
                NumericSwellBox.Value = 1
            End If
        End If
    End Sub
    ' ============== make custom Organ ==========================================

    Private Sub Prepare_CustomOrgan_Settings(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_Save_Custom_Organ_Settings.Click, ButtonSaveCOD.Click

        ' write_Custom_Organ_Settings empties RTBox.Text before writing, so it has to come first;
        ' each later writer appends its own sections. Because write_Objects_Locations runs before
        ' write_couplers_settings, the knob and position sections precede [COUPLERS] in the saved
        ' file.
        write_Custom_Organ_Settings()
        write_ranks_settings()
        write_stopranks_settings()
        write_Objects_Locations()
        write_couplers_settings()
        save_COD_File()

    End Sub


    Public Sub save_COD_File()
        Dim dt As String = Format(Now, "MMM-dd-yyyy h-mm")
        Try
            SaveFileDialog1.AddExtension = True
            ' The dialog opens in the "COD Files" folder under the application's startup path.
            SaveFileDialog1.InitialDirectory = Application.StartupPath & "\COD Files"
            SaveFileDialog1.DefaultExt = "COD"
            SaveFileDialog1.Filter = "Custom Organ Data (*.COD)|*.COD"
            ' The organ name is offered as the file name; with AddExtension and DefaultExt set, a
            ' name typed without an extension gets ".COD" appended.
            SaveFileDialog1.FileName = TextBoxOrganName.Text
            ' Cancelling the dialog leaves quietly, with no message and nothing written.
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim path As String = SaveFileDialog1.FileName
            ' The bare text, as UTF-8 (SaveFile writes ASCII under Mono).
            IO.File.WriteAllText(path, RTBox.Text)
        Catch
            ' Each language flag is tested separately: with none set, a failed save shows no
            ' message, and with several set, several messages appear.
            If French = True Then
                MsgBox("Les réglages de votre orgue n'ont pas pu être sauvés.")
            End If
            If Italian = True Then
                MsgBox("Le impostazioni del vostro organo non possono essere salvate.")
            End If
            If English = True Then
                MsgBox("Your Organ setup has not been saved !!!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the [CONSOLE] and [PATTERN] sections. Every line is prefixed with vbLf, so the text
    ''' opens with an empty line.
    ''' </summary>
    Private Sub write_Custom_Organ_Settings()
        Dim i As Object
        With RTBox
            .Text = ""
            .Text += vbLf & "[CONSOLE]"
            .Text += vbLf & "name=" & TextBoxOrganName.Text
            For i = 0 To nbr_of_manuals - 1
                ' One key count per manual, whether active or not; for example, manual 0 with 61
                ' keys gives "key(0)=61".
                .Text += vbLf & "key(" & i & ")=" & manual(i).numberOfKeys
                ' Keys are prefixed with the manual's own name. An active manual also gets a
                ' divisionals count, while an inactive one gets only its _Actived=N line.
                If manual(i).is_Actived = True Then
                    .Text += vbLf & manual(i).name & "_Actived=Y"
                    .Text += vbLf & manual(i).name & "_Divisionals=" _
                                & manual(i).numberOfDivisionals.ToString
                Else
                    .Text += vbLf & manual(i).name & "_Actived=N"
                End If
            Next
            .Text += vbLf & "screenH=" & screenH
            .Text += vbLf & "screenW=" & screenW
            .Text += vbLf & "drawstopStyle=" & knobSelectedStyle
            .Text += vbLf & "bkgroundImg=" & bkGroundStyle
            .Text += vbLf & "imagePackage=" & customImage.required
            .Text += vbLf & "imageFolder=" & customImage.folder
            .Text += vbLf & "imageFile=" & customImage.file
            .Text += vbLf & "imageName=" & customImage.name
            .Text += vbLf
            .Text += vbLf & "[PATTERN]"
            .Text += vbLf & "RequiredPattern=" & patternName
            ' This count equals the number of [RANK_nn] sections that write_ranks_settings emits,
            ' since both use nbrRankInTheSet.
            .Text += vbLf & "NumberOfRanks=" & nbrRankInTheSet
            .Text += vbLf
        End With
    End Sub


    Public Sub write_ranks_settings()
        Dim j As Integer
        With RTBox
            For j = 0 To nbrRankInTheSet - 1
                ' The index is padded to two digits, so j = 7 gives [RANK_07].
                .Text += vbLf & "[RANK_" & Format(j, "00") & "]"
                .Text += vbLf & "sampleSet=" & Rank(j).sampleSet
                .Text += vbLf & "samplefolder=" & Rank(j).rankFolder
                .Text += vbLf & "rankNumber=" & Rank(j).rankNumber
                .Text += vbLf & "rankName=" & Rank(j).rankName
                ' Each release block is written only when its flag is "Y" or "y"; any other value
                ' omits the folder, along with the duration for the medium and short blocks.
                If Rank(j).withSeparateNormalRelease.ToUpper = "Y" Then
                    .Text += vbLf & "releaseFolder=" & Rank(j).NormalReleaseFolder
                End If
                If Rank(j).withSeparateMediumRelease.ToUpper = "Y" Then
                    .Text += vbLf & "mediumReleaseFolder=" & Rank(j).mediumReleaseFolder
                    .Text += vbLf & "mediumDuration=" & Rank(j).mediumDuration
                End If
                If Rank(j).withSeparateShortRelease.ToUpper = "Y" Then
                    .Text += vbLf & "shortReleaseFolder=" & Rank(j).shortReleaseFolder
                    .Text += vbLf & "shortDuration=" & Rank(j).shortDuration
                End If
                .Text += vbLf & "truncationMode=" & Rank(j).truncationMode
                .Text += vbLf & "reverbTail=" & Rank(j).reverbTail
                .Text += vbCrLf
            Next
        End With
    End Sub

    ''' <summary>
    ''' Walks every manual against nbr_Of_Ranks stop slots and writes a section only for stops whose
    ''' box is checked. The header joins a one-digit manual index to a two-digit rank index, so k =
    ''' 2 and j = 5 give [STOP_205].
    ''' </summary>
    Public Sub write_stopranks_settings()
        Dim k, j As Integer
        With RTBox
            'Manual loop
            For k = 0 To nbr_of_manuals - 1
                'stop loop
                For j = 0 To nbr_Of_Ranks - 1
                    If stopRank(k, j).boxChecked = True Then
                        .Text += vbLf
                        .Text += vbLf & "[STOP_" & Format(k, "0") _
                                    & Format(j, "00") & "]"
                        If stopRank(k, j).isStereo = True Then
                            .Text += vbLf & "isStereo=Y"
                        Else
                            .Text += vbLf & "isStereo=N"
                        End If
                        .Text += vbLf & "pipesLayout=" & stopRank(k, j).pipesLayout
                        ' This is written as "checked= Y", with a space after the equals sign, on
                        ' every stop written, since unchecked stops never reach this point.
                        .Text += vbLf & "checked= Y"
                        .Text += vbLf & "displayedName=" & stopRank(k, j).displayedName
                        .Text += vbLf & "volume36=" & stopRank(k, j).volume36
                        .Text += vbLf & "volume96=" & stopRank(k, j).volume96
                        .Text += vbLf & "pitch36=" & stopRank(k, j).pitch36
                        .Text += vbLf & "pitch96=" & stopRank(k, j).pitch96
                        .Text += vbLf & "transpo=" & stopRank(k, j).transpo
                        ' not saved if enclosed=0 (not enclosed)
                        If stopRank(k, j).enclosure <> 0 Then
                            .Text += vbLf & "enclosure=" & stopRank(k, j).enclosure
                            .Text += vbLf & "swellBoxModel=" & stopRank(k, j).swellBoxModel
                        End If
                        ' not saved if no tremulant assigned
                        If stopRank(k, j).tremulantID > 0 Then
                            .Text += vbLf & "tremulant=" & stopRank(k, j).tremulantID
                            ' The amplitude comes from the separate stopTremulantAmp array,
                            ' indexed the same way as stopRank, not from a stopRank field.
                            .Text += vbLf & "tremulantAmp=" & stopTremulantAmp(k, j)
                            .Text += vbLf & "tremulantModel=" & stopRank(k, j).tremulantModel
                        End If
                        ' A stop's own reverbTail is written only when it differs from
                        ' manualBasicCode.
                        If stopRank(k, j).reverbTail <> manualBasicCode Then
                            .Text += vbLf & "reverbTail=" & stopRank(k, j).reverbTail
                        End If
                        .Text += vbLf
                    End If
                Next j
            Next k
        End With
    End Sub

    ''' <summary>
    ''' Writes one "cNN=Y" line for each ticked coupler checkbox from 01 to 38. Unticked couplers
    ''' produce no line, so if only couplers 3 and 12 are ticked, the section holds just c03=Y and
    ''' c12=Y.
    ''' </summary>
    Public Sub write_couplers_settings()
        With RTBox
            .Text += vbLf
            .Text += vbLf & "[COUPLERS]"
            If CheckBoxCoupler01.Checked = True Then
                .Text += vbLf & "c01=Y"
            End If
            If CheckBoxCoupler02.Checked = True Then
                .Text += vbLf & "c02=Y"
            End If
            If CheckBoxCoupler03.Checked = True Then
                .Text += vbLf & "c03=Y"
            End If
            If CheckBoxCoupler04.Checked = True Then
                .Text += vbLf & "c04=Y"
            End If
            If CheckBoxCoupler05.Checked = True Then
                .Text += vbLf & "c05=Y"
            End If
            If CheckBoxCoupler06.Checked = True Then
                .Text += vbLf & "c06=Y"
            End If
            If CheckBoxCoupler07.Checked = True Then
                .Text += vbLf & "c07=Y"
            End If
            If CheckBoxCoupler08.Checked = True Then
                .Text += vbLf & "c08=Y"
            End If
            If CheckBoxCoupler09.Checked = True Then
                .Text += vbLf & "c09=Y"
            End If
            If CheckBoxCoupler10.Checked = True Then
                .Text += vbLf & "c10=Y"
            End If
            If CheckBoxCoupler11.Checked = True Then
                .Text += vbLf & "c11=Y"
            End If
            If CheckBoxCoupler12.Checked = True Then
                .Text += vbLf & "c12=Y"
            End If
            If CheckBoxCoupler13.Checked = True Then
                .Text += vbLf & "c13=Y"
            End If
            If CheckBoxCoupler14.Checked = True Then
                .Text += vbLf & "c14=Y"
            End If
            If CheckBoxCoupler15.Checked = True Then
                .Text += vbLf & "c15=Y"
            End If
            If CheckBoxCoupler16.Checked = True Then
                .Text += vbLf & "c16=Y"
            End If
            If CheckBoxCoupler17.Checked = True Then
                .Text += vbLf & "c17=Y"
            End If
            If CheckBoxCoupler18.Checked = True Then
                .Text += vbLf & "c18=Y"
            End If
            If CheckBoxCoupler19.Checked = True Then
                .Text += vbLf & "c19=Y"
            End If
            If CheckBoxCoupler20.Checked = True Then
                .Text += vbLf & "c20=Y"
            End If
            If CheckBoxCoupler21.Checked = True Then
                .Text += vbLf & "c21=Y"
            End If
            If CheckBoxCoupler22.Checked = True Then
                .Text += vbLf & "c22=Y"
            End If
            If CheckBoxCoupler23.Checked = True Then
                .Text += vbLf & "c23=Y"
            End If
            If CheckBoxCoupler24.Checked = True Then
                .Text += vbLf & "c24=Y"
            End If
            If CheckBoxCoupler25.Checked = True Then
                .Text += vbLf & "c25=Y"
            End If
            If CheckBoxCoupler26.Checked = True Then
                .Text += vbLf & "c26=Y"
            End If
            If CheckBoxCoupler27.Checked = True Then
                .Text += vbLf & "c27=Y"
            End If
            If CheckBoxCoupler28.Checked = True Then
                .Text += vbLf & "c28=Y"
            End If
            If CheckBoxCoupler29.Checked = True Then
                .Text += vbLf & "c29=Y"
            End If
            If CheckBoxCoupler30.Checked = True Then
                .Text += vbLf & "c30=Y"
            End If
            If CheckBoxCoupler31.Checked = True Then
                .Text += vbLf & "c31=Y"
            End If
            If CheckBoxCoupler32.Checked = True Then
                .Text += vbLf & "c32=Y"
            End If
            If CheckBoxCoupler33.Checked = True Then
                .Text += vbLf & "c33=Y"
            End If
            If CheckBoxCoupler34.Checked = True Then
                .Text += vbLf & "c34=Y"
            End If
            If CheckBoxCoupler35.Checked = True Then
                .Text += vbLf & "c35=Y"
            End If
            If CheckBoxCoupler36.Checked = True Then
                .Text += vbLf & "c36=Y"
            End If
            If CheckBoxCoupler37.Checked = True Then
                .Text += vbLf & "c37=Y"
            End If
            If CheckBoxCoupler38.Checked = True Then
                .Text += vbLf & "c38=Y"
            End If
            .Text += vbLf
        End With
    End Sub


    ''' <summary>
    ''' Writes screen positions in six sections: stop knobs, coupler knobs, tremulant knobs,
    ''' manuals, manual labels and swell boxes. Knob entries are written only when both coordinates
    ''' are above zero, so a knob at x = 120, y = 0 is left out of the file entirely.
    ''' </summary>
    Public Sub write_Objects_Locations()
        Dim j As Integer
        With RTBox
            .Text += vbLf
            .Text += vbLf & "[STOPKNOBS]"
            For j = 0 To nbr_Of_Ranks - 1
                If (stopKnob(j).x > 0) And (stopKnob(j).y > 0) Then
                    ' The index is appended without padding, giving keys such as SK_X3 and SK_X12.
                    ' Each written knob carries its x, its y and its control style ID.
                    .Text += vbLf & "SK_X" & j & "=" & stopKnob(j).x
                    .Text += vbLf & "SK_Y" & j & "=" & stopKnob(j).y
                    .Text += vbLf & "SK_style" & j & "=" & stopKnob(j).controlStyleID
                End If
            Next
        End With
        With RTBox
            .Text += vbLf
            .Text += vbLf & "[COUPLERKNOBS]"
            ' Coupler knob positions are indexed up to nbr_of_couplers, separately from the c01 to
            ' c38 flags written in [COUPLERS].
            For j = 0 To nbr_of_couplers - 1
                If (coupler(j).x > 0) And (coupler(j).y > 0) Then
                    .Text += vbLf & "CK_X" & j & "=" & coupler(j).x
                    .Text += vbLf & "CK_Y" & j & "=" & coupler(j).y
                    .Text += vbLf & "CK_style" & j & "=" & coupler(j).controlStyleID
                End If
            Next
        End With
        With RTBox
            .Text += vbLf
            .Text += vbLf & "[TREMKNOBS]"
            ' Tremulant knobs are indexed by manual, one slot per manual.
            For j = 0 To nbr_of_manuals - 1
                If (tremulant(j).x > 0) And (tremulant(j).y > 0) Then
                    .Text += vbLf & "TK_X" & j & "=" & tremulant(j).x
                    .Text += vbLf & "TK_Y" & j & "=" & tremulant(j).y
                    .Text += vbLf & "TK_style" & j & "=" & tremulant(j).controlStyleID
                End If
            Next
        End With
        With RTBox
            ' The remaining sections are introduced with vbCrLf, while the entries inside them
            ' still use vbLf.
            .Text += vbCrLf
            .Text += vbCrLf & "[MANUALSPOS]"
            For j = 0 To nbr_of_manuals - 1
                ' Manual positions are written only for active manuals, the same ones marked
                ' _Actived=Y in [CONSOLE]; coordinates are written even when they are zero.
                If manual(j).is_Actived Then
                    .Text += vbLf & "Man_X" & j & "=" & manual(j).x
                    .Text += vbLf & "Man_Y" & j & "=" & manual(j).y
                End If
            Next
        End With
        With RTBox
            .Text += vbCrLf
            .Text += vbCrLf & "[LABELSPOS]"
            For j = 0 To nbr_of_manuals - 1
                If manual(j).is_Actived Then
                    ' Label positions follow the same rule: one X and Y pair for each active
                    ' manual.
                    .Text += vbLf & "Lab_X" & j & "=" & manual(j).labelPosX
                    .Text += vbLf & "Lab_Y" & j & "=" & manual(j).labelPosY
                End If
            Next
        End With

        With RTBox
            .Text += vbCrLf
            .Text += vbCrLf & "[SWELLBOXPOS]"
            For j = 0 To nbr_of_manuals - 1
                ' Swell box positions are chosen by need_SwellBox rather than is_Actived, so the
                ' manuals listed here need not match those in [MANUALSPOS].
                If manual(j).need_SwellBox Then
                    .Text += vbLf & "Swe_X" & j & "=" & manual(j).swellBoxX
                    .Text += vbLf & "Swe_Y" & j & "=" & manual(j).swellBoxY
                End If
            Next
        End With
    End Sub

End Class
