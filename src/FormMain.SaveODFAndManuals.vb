' Writes the organ definition text held in FormODF's rich text box to disk, and keeps the shared
' structures model in step with the manual, coupler and rank controls. Saving builds a file name
' from the organ name and uniqueID, asks for a folder only when the stored one is missing, and
' renames any existing file with a "_back" suffix before writing. Messages are shown in whichever
' of French, Italian or English is flagged in structures. The manual radio buttons set
' activeManual, and most rank editors then write into structures.stopRank(activeManual,
' activeRank), so those two fields decide which entry a slider or text box changes.
Option Explicit On

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saving runs in a fixed order: name the file, pick the folder, move any old file aside, write
    ''' the text, confirm the size, then report. Any step before the write that exits leaves the
    ''' disk untouched.
    ''' </summary>
    Public Sub Save_the_ODF()
        ' Stays empty unless an existing file is renamed, so the final message starts with the
        ' rename notice only in that case.
        Dim renamedNotice As String = ""
        ' Example: organ name " Bach " and uniqueID 42 give "Bach-(42).CustomOrgan_Hauptwerk_xml";
        ' Trim removes the outer spaces before the name is built.
        ODF_Name = Trim(TextBoxOrganName.Text) + "-(" + uniqueID.ToString + ")" + ".CustomOrgan_Hauptwerk_xml"
        Dim path As String
        ' The folder dialog appears only when the stored folder does not exist. The chosen folder
        ' is kept in ODF_Path for later saves; cancelling the dialog saves nothing.
        If My.Computer.FileSystem.DirectoryExists(ODF_Path) Then

        Else
            If FolderBrowserDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            ODF_Path = FolderBrowserDialog1.SelectedPath
        End If

        ' Only a trailing "/" counts as a separator: "D:/Organs" and "D:/Organs/" both give
        ' "D:/Organs/Bach-(42).CustomOrgan_Hauptwerk_xml".
        If Microsoft.VisualBasic.Right(ODF_Path, 1) <> "/" Then
            path = ODF_Path & "/" & ODF_Name
        Else
            path = ODF_Path & ODF_Name
        End If
        '----- Saving ODF in place -----
        If My.Computer.FileSystem.FileExists(path) Then
            ' RenameFile throws when a file with the new name already exists, so the previous
            ' backup is deleted first; only one backup generation is kept.
            If My.Computer.FileSystem.FileExists(path + "_back") Then
                My.Computer.FileSystem.DeleteFile(path + "_back")
            End If
            ' RenameFile takes a bare file name rather than a path, so the backup stays in the
            ' same folder as the original.
            My.Computer.FileSystem.RenameFile(path, ODF_Name & "_back")
            ' Each language test overwrites the notice, so if several flags were set the English
            ' text, assigned last, would win; with no flag set the notice stays empty.
            If structures.French = True Then
                renamedNotice = "Votre ODF précedent : " & ODF_Name & " a été renommé : " & path & "_back" & vbCrLf
            End If
            If structures.Italian = True Then
                renamedNotice = "il vostro ODF precedente : " & ODF_Name & " è stato rinominato : " & path & "_back" & vbCrLf
            End If
            If structures.English = True Then
                renamedNotice = "Previous ODF : " & ODF_Name & " has been renamed : " & path & "_back" & vbCrLf
            End If
        End If
        ' These are warnings only and the save goes on; VB string comparison treats Nothing as "",
        ' so empty text shows both messages.
        If FormODF.RTB.Text = "" Then MsgBox("no ODF")
        If FormODF.RTB.Text = Nothing Then MsgBox("ODF empty")
        ' The button colour reports progress: orange while writing, red on failure, forest green
        ' once the size check passes.
        Try
            Button_Save_ODF.BackColor = Color.Orange
            ' WriteAllText creates the file or replaces its contents, using UTF-8 without a byte
            ' order mark by default.
            IO.File.WriteAllText(path, FormODF.RTB.Text)
        Catch ex As System.Exception
            Button_Save_ODF.BackColor = Color.Red
            If structures.French = True Then
                MsgBox("Votre ODF n'a pas été sauvegardé !!!")
            End If
            If structures.Italian = True Then
                MsgBox("il vostro ODF non è stato salvato!!!")

            End If
            If structures.English = True Then
                MsgBox("Your ODF has not been saved !!!")
            End If
            ' A failed write leaves the earlier file only under its "_back" name, since the rename
            ' has already happened.
            Exit Sub
        End Try
        ' Len counts characters while the loop below compares them with the file length in bytes;
        ' with UTF-8 each character takes at least one byte, so one pass normally meets the
        ' condition. Example: 1000 ASCII characters give a 1000-byte file and the loop runs once.
        ' Empty text gives 0 and the loop does not run, leaving nbrCharSaved at 0.
        Dim textLen As Integer = Microsoft.VisualBasic.Len(FormODF.RTB.Text)

        Dim nbrCharSaved As Integer = 0
        Dim fileOpened As IO.FileInfo
        Do Until nbrCharSaved >= textLen
            IO.File.WriteAllText(path, FormODF.RTB.Text)
            fileOpened = My.Computer.FileSystem.GetFileInfo(path)
            nbrCharSaved = CInt(fileOpened.Length)
            ' The bar's maximum is the character count and it moves one step per write pass.
            ProgressBar.Maximum = Microsoft.VisualBasic.Len(FormODF.RTB.Text)
            ProgressBar.Value += 1

            ' Lets the form repaint the button colour and progress bar while the loop runs on the
            ' UI thread.
            Windows.Forms.Application.DoEvents()
        Loop
        Button_Save_ODF.BackColor = Color.ForestGreen
        Button_Save_ODF.BackColor = Color.ForestGreen
        If structures.French = True Then
            ' The size reported is the file length in bytes from the check above, and the line
            ' count comes from the editor's Lines array.
            MsgBox(renamedNotice + "Votre ODF a été sauvegardé comme : " + vbCrLf + path + vbCrLf + "Taille du fichier ODF = " + nbrCharSaved.ToString + vbCrLf & FormODF.RTB.Lines.Count & " lignes de code XML.")
        End If
        If structures.Italian = True Then
            MsgBox(renamedNotice + "il vostro ODF è stato salvato come : " + vbCrLf + path + vbCrLf + "Dimensione del file ODF = " + nbrCharSaved.ToString + vbCrLf & FormODF.RTB.Lines.Count & " lignes de code XML.")
        End If
        If structures.English = True Then
            MsgBox(renamedNotice + "Your ODF has been saved as : " + vbCrLf + path + vbCrLf + "ODF length = " + nbrCharSaved.ToString + vbCrLf & FormODF.RTB.Lines.Count & " lines of XML code.")
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set, so only the
    ''' checked one changes activeManual, yet both repaint and reset activeRank. PanelRank_Paint is
    ''' called directly with Nothing for sender and e, so it must cope with both being Nothing.
    ''' </summary>
    Private Sub RadioButtonGreat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGreat.CheckedChanged
        If RadioButtonGreat.Checked Then
            activeManual = Great
        End If
        PanelRank_Paint(Nothing, Nothing)
        ' Set after the repaint, so the paint still sees the previous rank index; right after this
        ' handler, rank editors write to index nbr_Of_Ranks of the new manual.
        activeRank = structures.nbr_Of_Ranks
    End Sub

    ''' <summary>
    ''' Same pattern as the Great handler, for the Swell manual.
    ''' </summary>
    Private Sub RadioButtonswell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSwell.CheckedChanged
        If RadioButtonSwell.Checked Then
            activeManual = Swell
        End If
        PanelRank_Paint(Nothing, Nothing)
        activeRank = structures.nbr_Of_Ranks
    End Sub


    ''' <summary>
    ''' Same pattern as the Great handler, for the Positive manual.
    ''' </summary>
    Private Sub RadioButtonpositive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPositive.CheckedChanged
        If RadioButtonPositive.Checked Then
            activeManual = Positive
        End If
        PanelRank_Paint(Nothing, Nothing)
        activeRank = structures.nbr_Of_Ranks
    End Sub

    ''' <summary>
    ''' Same pattern as the Great handler, for the Choir manual.
    ''' </summary>
    Private Sub RadioButtonChoir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonChoir.CheckedChanged
        If RadioButtonChoir.Checked Then
            activeManual = choir
        End If
        PanelRank_Paint(Nothing, Nothing)
        activeRank = structures.nbr_Of_Ranks
    End Sub

    ''' <summary>
    ''' Same pattern as the Great handler, for the Pedal manual.
    ''' </summary>
    Private Sub RadioButtonPedal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPedal.CheckedChanged
        If RadioButtonPedal.Checked Then
            activeManual = Pedal
        End If
        PanelRank_Paint(Nothing, Nothing)
        activeRank = structures.nbr_Of_Ranks
    End Sub

    ''' <summary>
    ''' Records whether the Swell manual exists, colours its check box and key count box dark or
    ''' light green, and enables its radio button. Coupler boxes joining Swell to another manual are
    ''' enabled only when both manuals are active. Both flags are read from structures.manual, so a
    ''' coupler ends up enabled whichever of its two manuals was ticked last.
    ''' </summary>
    Private Sub CheckBox_Add_Swell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Add_Swell.CheckedChanged
        If CheckBox_Add_Swell.Checked Then
            structures.manual(Swell).is_Actived = True
            CheckBox_Add_Swell.BackColor = Color.DarkGreen
            RadioButtonSwell.Enabled = True
        Else
            structures.manual(Swell).is_Actived = False
            CheckBox_Add_Swell.BackColor = Color.LightGreen
            RadioButtonSwell.Enabled = False
        End If
        TextBoxKeySwell.BackColor = CheckBox_Add_Swell.BackColor
        ' Couplers 10 to 12 depend on the Swell alone; the rest also need the paired manual.
        CheckBoxCoupler10.Enabled = structures.manual(Swell).is_Actived
        CheckBoxCoupler11.Enabled = structures.manual(Swell).is_Actived
        CheckBoxCoupler12.Enabled = structures.manual(Swell).is_Actived
        CheckBoxCoupler13.Enabled = structures.manual(Swell).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler14.Enabled = structures.manual(Swell).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler15.Enabled = structures.manual(Swell).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler16.Enabled = structures.manual(Swell).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler17.Enabled = structures.manual(Swell).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler18.Enabled = structures.manual(Swell).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler26.Enabled = structures.manual(Swell).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler30.Enabled = structures.manual(Swell).is_Actived And structures.manual(choir).is_Actived
        CheckBoxCoupler31.Enabled = structures.manual(Swell).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler32.Enabled = structures.manual(Swell).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler33.Enabled = structures.manual(Swell).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler35.Enabled = structures.manual(Swell).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler37.Enabled = structures.manual(Swell).is_Actived And structures.manual(choir).is_Actived
        CheckBoxCoupler38.Enabled = structures.manual(Swell).is_Actived And structures.manual(Pedal).is_Actived

    End Sub


    ''' <summary>
    ''' Same scheme for the Positive manual: dark blue or light steel blue colours, coupler 27 tied
    ''' to the Positive alone, the others to a pair of manuals.
    ''' </summary>
    Private Sub CheckBox_Add_Positive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Add_Positive.CheckedChanged
        If CheckBox_Add_Positive.Checked Then
            structures.manual(Positive).is_Actived = True
            CheckBox_Add_Positive.BackColor = Color.DarkBlue
            RadioButtonPositive.Enabled = True
        Else
            structures.manual(Positive).is_Actived = False
            CheckBox_Add_Positive.BackColor = Color.LightSteelBlue
            RadioButtonPositive.Enabled = False
        End If
        TextBoxKeyPosit.BackColor = CheckBox_Add_Positive.BackColor
        CheckBoxCoupler19.Enabled = structures.manual(Positive).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler20.Enabled = structures.manual(Positive).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler21.Enabled = structures.manual(Positive).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler25.Enabled = structures.manual(Positive).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler26.Enabled = structures.manual(Positive).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler27.Enabled = structures.manual(Positive).is_Actived
        CheckBoxCoupler28.Enabled = structures.manual(Positive).is_Actived And structures.manual(choir).is_Actived
        CheckBoxCoupler31.Enabled = structures.manual(Positive).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler32.Enabled = structures.manual(Positive).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler33.Enabled = structures.manual(Positive).is_Actived And structures.manual(Swell).is_Actived

    End Sub


    ''' <summary>
    ''' Same scheme for the Choir manual with magenta or plum colours. It is the only add-manual
    ''' handler here that repaints the coupler panel afterwards, again passing Nothing for sender
    ''' and e.
    ''' </summary>
    Private Sub CheckBox_Add_Choir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Add_Choir.CheckedChanged
        If CheckBox_Add_Choir.Checked Then
            structures.manual(choir).is_Actived = True
            CheckBox_Add_Choir.BackColor = Color.DarkMagenta
            RadioButtonChoir.Enabled = True
        Else
            structures.manual(choir).is_Actived = False
            CheckBox_Add_Choir.BackColor = Color.Plum
            RadioButtonChoir.Enabled = False
        End If
        TextBoxKeyChoir.BackColor = CheckBox_Add_Choir.BackColor
        CheckBoxCoupler22.Enabled = structures.manual(choir).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler23.Enabled = structures.manual(choir).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler24.Enabled = structures.manual(choir).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler28.Enabled = structures.manual(choir).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler29.Enabled = structures.manual(choir).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler30.Enabled = structures.manual(choir).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler37.Enabled = structures.manual(choir).is_Actived And structures.manual(Swell).is_Actived
        PanelCouplers_Paint(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Unlike the Swell, Positive and Choir handlers, this one copies Checked straight into the
    ''' flag and changes no colours or radio buttons. Couplers 04 to 06 depend on the Great alone.
    ''' </summary>
    Private Sub CheckBox_Add_Great_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Add_Great.CheckedChanged
        structures.manual(Great).is_Actived = CheckBox_Add_Great.Checked
        CheckBoxCoupler04.Enabled = structures.manual(Great).is_Actived
        CheckBoxCoupler05.Enabled = structures.manual(Great).is_Actived
        CheckBoxCoupler06.Enabled = structures.manual(Great).is_Actived
        CheckBoxCoupler07.Enabled = structures.manual(Great).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler08.Enabled = structures.manual(Great).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler09.Enabled = structures.manual(Great).is_Actived And structures.manual(Pedal).is_Actived
        CheckBoxCoupler16.Enabled = structures.manual(Great).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler17.Enabled = structures.manual(Great).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler18.Enabled = structures.manual(Great).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler19.Enabled = structures.manual(Great).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler20.Enabled = structures.manual(Great).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler21.Enabled = structures.manual(Great).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler22.Enabled = structures.manual(Great).is_Actived And structures.manual(choir).is_Actived
        CheckBoxCoupler23.Enabled = structures.manual(Great).is_Actived And structures.manual(choir).is_Actived
        CheckBoxCoupler24.Enabled = structures.manual(Great).is_Actived And structures.manual(choir).is_Actived
        CheckBoxCoupler35.Enabled = structures.manual(Great).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler36.Enabled = structures.manual(Great).is_Actived And structures.manual(Pedal).is_Actived
    End Sub

    ''' <summary>
    ''' Copies Checked straight into the Pedal flag; couplers 01 to 03 and 34 depend on the Pedal
    ''' alone, the others also need the paired manual.
    ''' </summary>
    Private Sub CheckBox_Add_Pedal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Add_Pedal.CheckedChanged
        structures.manual(Pedal).is_Actived = CheckBox_Add_Pedal.Checked
        CheckBoxCoupler01.Enabled = structures.manual(Pedal).is_Actived
        CheckBoxCoupler02.Enabled = structures.manual(Pedal).is_Actived
        CheckBoxCoupler03.Enabled = structures.manual(Pedal).is_Actived
        CheckBoxCoupler07.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler08.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler09.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler13.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler14.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler15.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Swell).is_Actived
        CheckBoxCoupler25.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Positive).is_Actived
        CheckBoxCoupler29.Enabled = structures.manual(Pedal).is_Actived And structures.manual(choir).is_Actived
        CheckBoxCoupler34.Enabled = structures.manual(Pedal).is_Actived
        CheckBoxCoupler36.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Great).is_Actived
        CheckBoxCoupler38.Enabled = structures.manual(Pedal).is_Actived And structures.manual(Swell).is_Actived
    End Sub

    ''' <summary>
    ''' The slider value is stored unchanged as the bass volume of the entry named by activeManual
    ''' and activeRank, and shown with a " dB" suffix.
    ''' </summary>
    Private Sub TrackBarVolume36_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarVolume36.Scroll
        Labelvolume36.Text = "Bass"
        structures.stopRank(activeManual, activeRank).volume36 = TrackBarVolume36.Value
        LabelBassVolume.Text = TrackBarVolume36.Value.ToString + " dB"
    End Sub

    ''' <summary>
    ''' Treble counterpart of the bass volume slider, stored in volume96.
    ''' </summary>
    Private Sub TrackBarVolume96_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarVolume96.Scroll
        LabelVolume96.Text = "Treeble"
        structures.stopRank(activeManual, activeRank).volume96 = TrackBarVolume96.Value
        LabelTreebleVolume.Text = TrackBarVolume96.Value.ToString + " dB"
    End Sub

    Private Sub TrackBarReverb_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarReverb.Scroll
        ' The slider value is stored unchanged as the reverb tail, and the label adds the "(ms)"
        ' unit.
        LabelReverb.Text = TrackBarReverb.Value & " (ms)"
        structures.stopRank(activeManual, activeRank).reverbTail = TrackBarReverb.Value
    End Sub

    Private Sub TextBoxPitch36_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxPitch36.TextChanged
        ' Val reads only the leading number, so "12abc" gives 12 and "abc" gives 0. Assigning the
        ' clamped Text raises TextChanged again, and that nested call stores the clamped value.
        ' Example: "9500" becomes "9000" and 9000 is stored. CInt rounds halves to even, so "2.5"
        ' stores 2.
        If Val(TextBoxPitch36.Text) > 9000 Then
            TextBoxPitch36.Text = 9000
        End If
        If Val(TextBoxPitch36.Text) < -9000 Then
            TextBoxPitch36.Text = -9000
        End If
        structures.stopRank(activeManual, activeRank).pitch36 = CInt(Val(TextBoxPitch36.Text))
    End Sub

    Private Sub TextBoxPitch96_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxPitch96.TextChanged
        ' Same ±9000 clamp and storage as the bass pitch box, written to pitch96.
        If Val(TextBoxPitch96.Text) > 9000 Then
            TextBoxPitch96.Text = 9000
        End If
        If Val(TextBoxPitch96.Text) < -9000 Then
            TextBoxPitch96.Text = -9000
        End If
        structures.stopRank(activeManual, activeRank).pitch96 = CInt(Val(TextBoxPitch96.Text))
    End Sub

    Private Sub TrackBarTuningError_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarTuningError.Scroll
        ' The / operator gives a floating result, so slider position 7 gives 1.4 before it is
        ' stored and shown.
        maxTuningError = TrackBarTuningError.Value / 5
        LabelTuningError.Text = maxTuningError.ToString
    End Sub

    ''' <summary>
    ''' Checked only when focus leaves, so typing is not interrupted. The key count is kept between
    ''' 12 and 61: "70" becomes 61, and an empty or non-numeric box reads as 0 and becomes 12. CInt
    ''' rounds halves to even, so "40.5" stores 40 while the box keeps showing "40.5".
    ''' </summary>
    Private Sub TextBoxKeyGreat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKeyGreat.LostFocus
        Dim valNbrOfKeys As Double = Val(TextBoxKeyGreat.Text)
        If valNbrOfKeys > 61 Then
            TextBoxKeyGreat.Text = 61
            valNbrOfKeys = 61
        End If
        If valNbrOfKeys < 12 Then
            TextBoxKeyGreat.Text = 12
            valNbrOfKeys = 12
        End If
        structures.manual(Great).numberOfKeys = CInt(valNbrOfKeys)
    End Sub


    ''' <summary>
    ''' Same 12 to 61 clamp, stored for the Positive manual.
    ''' </summary>
    Private Sub TextBoxKeyPosit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKeyPosit.LostFocus
        Dim valNbrOfKeys As Double = Val(TextBoxKeyPosit.Text)
        If valNbrOfKeys > 61 Then
            TextBoxKeyPosit.Text = 61
            valNbrOfKeys = 61
        End If
        If valNbrOfKeys < 12 Then
            TextBoxKeyPosit.Text = 12
            valNbrOfKeys = 12
        End If
        structures.manual(Positive).numberOfKeys = CInt(valNbrOfKeys)
    End Sub


    ''' <summary>
    ''' Same 12 to 61 clamp, stored for the Swell manual.
    ''' </summary>
    Private Sub TextBoxKeySwell_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKeySwell.LostFocus
        Dim valNbrOfKeys As Double = Val(TextBoxKeySwell.Text)
        If valNbrOfKeys > 61 Then
            TextBoxKeySwell.Text = 61
            valNbrOfKeys = 61
        End If
        If valNbrOfKeys < 12 Then
            TextBoxKeySwell.Text = 12
            valNbrOfKeys = 12
        End If
        structures.manual(Swell).numberOfKeys = CInt(valNbrOfKeys)
    End Sub

    ''' <summary>
    ''' Same 12 to 61 clamp, stored for the Choir manual.
    ''' </summary>
    Private Sub TextBoxKeyChoir_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKeyChoir.LostFocus
        Dim valNbrOfKeys As Double = Val(TextBoxKeyChoir.Text)
        If valNbrOfKeys > 61 Then
            TextBoxKeyChoir.Text = 61
            valNbrOfKeys = 61
        End If
        If valNbrOfKeys < 12 Then
            TextBoxKeyChoir.Text = 12
            valNbrOfKeys = 12
        End If
        structures.manual(choir).numberOfKeys = CInt(valNbrOfKeys)
    End Sub

    ''' <summary>
    ''' The pedal board uses a lower upper limit of 32 keys; the lower limit of 12 matches the
    ''' manuals.
    ''' </summary>
    Private Sub TextBoxKeyPedal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKeyPedal.LostFocus
        Dim valNbrOfKeys As Double = Val(TextBoxKeyPedal.Text)
        If valNbrOfKeys > 32 Then
            TextBoxKeyPedal.Text = 32
            valNbrOfKeys = 32
        End If
        If valNbrOfKeys < 12 Then
            TextBoxKeyPedal.Text = 12
            valNbrOfKeys = 12
        End If
        structures.manual(Pedal).numberOfKeys = CInt(valNbrOfKeys)
    End Sub

    Private Sub Button_Show_Edit_ODF(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Edit_ODF.Click

        ' The buffer fills the editor only while the editor is empty, so text already edited in
        ' FormODF is not replaced when the button is pressed again.
        If FormODF.RTB.Text = "" And ODF_Buffer <> "" Then FormODF.RTB.Text = ODF_Buffer
        FormODF.Show()
    End Sub

    Private Sub TextBoxSampleSet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSampleSet.TextChanged
        ' Indexed by activeRank alone, not by manual; Val yields a Double, so non-numeric text
        ' stores 0.
        structures.Rank(activeRank).sampleSet = Val(TextBoxSampleSet.Text)
    End Sub

    Private Sub CheckBoxMediumRelease_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMediumRelease.CheckedChanged
        If CheckBoxMediumRelease.Checked Then
            ' The rank keeps this option as the strings "Y" and "N" rather than a Boolean.
            structures.Rank(activeRank).withSeparateMediumRelease = "Y"
        Else
            structures.Rank(activeRank).withSeparateMediumRelease = "N"
        End If
    End Sub

    Private Sub RadioButton_Transpo3rd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTranspo3.CheckedChanged
        ' These handlers ignore Checked, so each one also runs when its button is cleared; the
        ' stored transpo is whichever handler runs last.
        structures.stopRank(activeManual, activeRank).transpo = 400
    End Sub

    Private Sub RadioButton_Transpo0(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTranspo0.CheckedChanged
        structures.stopRank(activeManual, activeRank).transpo = 0
    End Sub

    Private Sub RadioButton_Transpo5th(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTranspo5.CheckedChanged
        structures.stopRank(activeManual, activeRank).transpo = 700
    End Sub

    Private Sub RadioButton_Transpo7th(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTranspo7.CheckedChanged
        structures.stopRank(activeManual, activeRank).transpo = 1000
    End Sub

    Private Sub RadioButton_OctaveUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOctaveUp.CheckedChanged
        structures.stopRank(activeManual, activeRank).transpo = 1200
    End Sub

    Private Sub RadioButton_OctaveDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOctaveDown.CheckedChanged
        structures.stopRank(activeManual, activeRank).transpo = -1200
    End Sub

    Private Sub TextBoxDisplayedName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDisplayedName.TextChanged
        ' Stored on every keystroke into the entry named by activeManual and activeRank.
        structures.stopRank(activeManual, activeRank).displayedName = TextBoxDisplayedName.Text
    End Sub

    ''' <summary>
    ''' The menu item's tick is toggled here by hand. Ticking it assigns the Swell's swBoxID entry
    ''' to ranks 0 to nbr_Of_Ranks - 1 of the Swell and raises any swellBoxModel of 0 to 1; with
    ''' nbr_Of_Ranks at 0 the loop does nothing. Unticking changes no rank data.
    ''' </summary>
    Private Sub AllSwellIsEnclosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAllSwellEnclosed.Click
        menuAllSwellEnclosed.Checked = Not menuAllSwellEnclosed.Checked
        If menuAllSwellEnclosed.Checked Then
            For i As Integer = 0 To structures.nbr_Of_Ranks - 1
                structures.stopRank(Swell, i).enclosure = swBoxID(Swell)
                If structures.stopRank(Swell, i).swellBoxModel = 0 Then structures.stopRank(Swell, i).swellBoxModel = 1
            Next
            ' A single NumericSwellBox control is used by all three enclosure commands, and it is
            ' raised to at least 1 to match.
            If NumericSwellBox.Value = 0 Then NumericSwellBox.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Same as the Swell command, applied to the Positive ranks with the Positive's swBoxID entry.
    ''' </summary>
    Private Sub AllPositiveIsEnclosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAllPositiveEnclosed.Click
        menuAllPositiveEnclosed.Checked = Not menuAllPositiveEnclosed.Checked
        If menuAllPositiveEnclosed.Checked Then
            For i As Integer = 0 To structures.nbr_Of_Ranks - 1
                structures.stopRank(Positive, i).enclosure = swBoxID(Positive)
                If structures.stopRank(Positive, i).swellBoxModel = 0 Then structures.stopRank(Positive, i).swellBoxModel = 1
            Next
            If NumericSwellBox.Value = 0 Then NumericSwellBox.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Same as the Swell command, applied to the Choir ranks with the Choir's swBoxID entry.
    ''' </summary>
    Private Sub AllChoirIsEnclosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAllChoirEnclosed.Click
        menuAllChoirEnclosed.Checked = Not menuAllChoirEnclosed.Checked
        If menuAllChoirEnclosed.Checked Then
            For i As Integer = 0 To structures.nbr_Of_Ranks - 1
                structures.stopRank(choir, i).enclosure = swBoxID(choir)
                If structures.stopRank(choir, i).swellBoxModel = 0 Then structures.stopRank(choir, i).swellBoxModel = 1
            Next
            If NumericSwellBox.Value = 0 Then NumericSwellBox.Value = 1
        End If
    End Sub

End Class
