' Handlers of the main form for the stop editor, the coupler panel, the background picker and the
' template menu. A left or right click on one of the stop buttons CB01 to CB90 marks that rank on
' or off for the active manual, makes it the active rank, and then calls PanelParamStop_Paint and
' PanelSamples_Paint directly so the panels show that rank's stored settings. play_pipe builds the
' rank's sample folder, plays the first of a fixed list of note files it finds there, and the
' matching MouseUp stops it. Each template menu item calls init_All_New, sets iniFile and
' PatternName, then calls open_a_pattern. open_a_pattern reads the required packages and ranks
' from iniFile before the other init routines run and the menus are enabled.
Imports System

Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Imaging

Imports System.ComponentModel          ' for ID's & descriptions
Imports System.Text.RegularExpressions ' for RegEx
Imports System.Math

Partial Public Class FormMain


#Region "Menu Onglet PANEL (ainsi que PanelParamStop)"

    ''' <summary>
    ''' Copies the active stop's stored settings into the panel's controls. It is also called with
    ''' Nothing for both arguments, so it must never use sender or e. stopRank is indexed by the
    ''' Integer conversions of activeManual and activeRank, while Rank, manual and stopTremulantAmp
    ''' take them as they are.
    ''' </summary>
    Private Sub PanelParamStop_Paint(sender As Object, e As PaintEventArgs) Handles PanelParamStop.Paint

        ' PanelParamStop Sub

        Dim m As Integer = CInt(activeManual)
        Dim r As Integer = CInt(activeRank)

        LabelEditedStop.Text = Rank(activeRank).rankName
        LabelEditedStop.BackColor = manual(activeManual).Color

        TextBoxDisplayedName.Text = stopRank(m, r).displayedName


        ' TrackBars (volumes, Tremulant Depth) -------------------------------------

        TrackBarVolume36.Value = stopRank(m, r).volume36
        ' Setting a TrackBar's Value outside its Minimum..Maximum range throws, so the stored
        ' volumes must stay inside the bar's range; each label shows the same number as its bar.
        LabelBassVolume.Text = stopRank(m, r).volume36

        TrackBarVolume96.Value = stopRank(m, r).volume96
        LabelTreebleVolume.Text = stopRank(m, r).volume96

        ' The depth is read per manual and rank, and TrackBarTremulantDepth_Scroll writes it back
        ' into the same slot.
        LabelTremDepth.Text = "Trem. Depth " & stopTremulantAmp(activeManual, activeRank)
        TrackBarTremulantDepth.Value = stopTremulantAmp(activeManual, activeRank)


        ' Percussion, sample set and release flags belong to the rank itself and are shared by
        ' every manual, while layout, pitches and transposition come from the per-manual stopRank
        ' entry.
        CheckBoxIsPercussive.Checked = Rank(activeRank).isPercussive
        NumericPipesLayout.Value = stopRank(m, r).pipesLayout
        TextBoxPitch36.Text = stopRank(m, r).pitch36
        TextBoxPitch96.Text = stopRank(m, r).pitch96
        TextBoxSampleSet.Text = Rank(activeRank).sampleSet


        ' CheckBoxes (Releases, Separate Pedal release Ranks, Is percussive, Is Enclosed & SwellBox) -------------------------------------
        '================================================================================

        If Rank(activeRank).withSeparateNormalRelease = "Y" Then CheckBoxNormalRelease.Checked = True Else CheckBoxNormalRelease.Checked = False
        ' Only the exact string "Y" checks a release box; an empty string or any other value
        ' leaves it unchecked.
        If Rank(activeRank).withSeparateMediumRelease = "Y" Then CheckBoxMediumRelease.Checked = True Else CheckBoxMediumRelease.Checked = False
        If Rank(activeRank).withSeparateShortRelease = "Y" Then CheckBoxShortRelease.Checked = True Else CheckBoxShortRelease.Checked = False

        ' transposition value .
        ' Values are in cents: 1200 is one octave, so 400, 700 and 1000 are 4, 7 and 10 semitones.
        Select Case stopRank(m, r).transpo
            Case 0
                RadioButtonTranspo0.Checked = True
            Case 400
                RadioButtonTranspo3.Checked = True
            Case 700
                RadioButtonTranspo5.Checked = True
            Case 1000
                RadioButtonTranspo7.Checked = True
            Case 1200 '  1 octave UP
                RadioButtonOctaveUp.Checked = True
            Case -1200 ' 1 octave DOWN
                RadioButtonOctaveDown.Checked = True
            ' Any other value, for example 200, changes no radio button, so the one checked for
            ' the previously shown stop stays selected.
            Case Else '  NO modification
        End Select

        ' An enclosure number above zero means the stop is enclosed, and the label shows that
        ' number.
        If stopRank(m, r).enclosure > 0 Then

            ' L'enclosure de cette PALANGA existe déjà, donc on met en place son paramètre cabmod 
            ' (before the box is checked, whose handler raises a model 0 to 1)
            NumericSwellBox.Value = stopRank(m, r).swellBoxModel
            CheckBoxIsEnclosed.Checked = True
            LabelEnclosure.Text = stopRank(m, r).enclosure

            NumericSwellBox.Enabled = True
        Else

            CheckBoxIsEnclosed.Checked = False
            LabelEnclosure.Text = ""

            ' La PALANGA n'a pas d'enclosure
            NumericSwellBox.Value = 0
            ' The value is reset to 0 before the control is disabled, so a stop without an
            ' enclosure never shows the previous stop's swell box model.
            NumericSwellBox.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Because the panel can repaint at any time, toggling the choir or great option shows up in
    ''' these boxes at the next repaint.
    ''' </summary>
    Private Sub PanelCouplers_Paint(sender As Object, e As PaintEventArgs) Handles PanelCouplers.Paint

        ' Coupler boxes 22 to 24 (choir and great) follow both options and are re-evaluated on
        ' every paint.
        CheckBoxCoupler22.Enabled = CheckBox_Add_Choir.Checked And CheckBox_Add_Great.Checked
        CheckBoxCoupler23.Enabled = CheckBox_Add_Choir.Checked And CheckBox_Add_Great.Checked
        CheckBoxCoupler24.Enabled = CheckBox_Add_Choir.Checked And CheckBox_Add_Great.Checked

    End Sub

    Private Sub TextBoxFirstSample_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub TextBoxLastSample_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub TextBoxIncSample_TextChanged(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' The box always mirrors PatternName, so any typed edit is overwritten at once. The
    ''' reassignment raises one more TextChanged, which finds the text already equal to PatternName
    ''' and sets it to the same value again.
    ''' </summary>
    Private Sub TextBoxPatternName_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPatternName.TextChanged
        TextBoxPatternName.Text = PatternName
    End Sub

    ' Fonction provisoire de gestion du Tremulant
    Private Sub CheckBox_tremulant_CheckedChanged(sender As Object, e As EventArgs)
        ' sender is an Object, so Checked is resolved late at run time. Checking gives the active
        ' stop the tremulant ID of its manual, and unchecking stores 0, which the label shows as
        ' empty.
        If sender.Checked Then
            stopRank(CInt(activeManual), CInt(activeRank)).tremulantID = manual(activeManual).tremID
            LabelTremulant.Text = manual(activeManual).tremID.ToString
        Else
            stopRank(CInt(activeManual), CInt(activeRank)).tremulantID = 0
            LabelTremulant.Text = ""
        End If
    End Sub

    ' ================================================================================

    Private Sub StopsButtons_MouseDown(sender As Object, e As MouseEventArgs) Handles CB01.MouseDown, CB02.MouseDown, _
                                       CB03.MouseDown, CB04.MouseDown, CB05.MouseDown, CB06.MouseDown, CB20.MouseDown, _
                                       CB07.MouseDown, CB08.MouseDown, CB09.MouseDown, CB10.MouseDown, CB11.MouseDown, CB12.MouseDown, CB13.MouseDown, CB14.MouseDown, CB15.MouseDown, CB16.MouseDown, CB17.MouseDown, CB18.MouseDown, CB19.MouseDown, _
                                       CB21.MouseDown, CB22.MouseDown, CB23.MouseDown, CB24.MouseDown, CB25.MouseDown, _
                                       CB26.MouseDown, CB27.MouseDown, CB28.MouseDown, CB29.MouseDown, CB30.MouseDown, _
                                       CB31.MouseDown, CB32.MouseDown, CB33.MouseDown, CB34.MouseDown, CB35.MouseDown, _
                                       CB36.MouseDown, CB37.MouseDown, CB38.MouseDown, CB39.MouseDown, CB40.MouseDown, _
                                       CB41.MouseDown, CB42.MouseDown, CB43.MouseDown, CB44.MouseDown, CB45.MouseDown, _
                                       CB46.MouseDown, CB47.MouseDown, CB48.MouseDown, _
                                       CB49.MouseDown, CB50.MouseDown, CB51.MouseDown, CB52.MouseDown, CB53.MouseDown, _
                                       CB54.MouseDown, CB55.MouseDown, CB56.MouseDown, CB57.MouseDown, CB58.MouseDown, _
                                       CB59.MouseDown, CB60.MouseDown, CB61.MouseDown, CB62.MouseDown, CB63.MouseDown, _
                                       CB64.MouseDown, CB65.MouseDown, CB66.MouseDown, CB67.MouseDown, CB68.MouseDown, _
                                       CB69.MouseDown, CB70.MouseDown, CB71.MouseDown, CB72.MouseDown, CB73.MouseDown, _
                                       CB74.MouseDown, CB75.MouseDown, CB76.MouseDown, CB77.MouseDown, CB78.MouseDown, _
                                       CB79.MouseDown, CB80.MouseDown, CB81.MouseDown, CB82.MouseDown, CB83.MouseDown, _
                                       CB84.MouseDown, CB85.MouseDown, CB86.MouseDown, CB87.MouseDown, CB88.MouseDown, _
                                       CB89.MouseDown, CB90.MouseDown

        ' The rank index comes from the last two characters of the button name, minus one, so CB07
        ' gives 7 - 1 = 6. It is a Double and is converted with CInt wherever it indexes stopRank.
        Dim i As Double = Val(Strings.Right(sender.name, 2)) - 1

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The count goes up only when the button was not already orange, so clicking an active
            ' stop again does not count it twice.
            If sender.backcolor <> Color.Orange Then totalStopsCount += 1
            sender.backcolor = Color.Orange
            stopRank(CInt(activeManual), CInt(i)).boxChecked = True
            ' The sample plays with the clicked rank i, before activeRank is updated.
            If soundOn = True Then play_pipe(activeManual, i)
            activeRank = i
        End If

        ' A right click turns the button light green and takes it off the count only if it was
        ' orange. Any other mouse button changes nothing here, but the refresh below still runs
        ' for the unchanged activeRank.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If sender.backcolor = Color.Orange Then totalStopsCount -= 1
            sender.backcolor = Color.LightGreen
            stopRank(CInt(activeManual), CInt(i)).boxChecked = False
            activeRank = i
        End If

        TextBoxNbTotalStops.Text = totalStopsCount
        ' Runs after the box state changes so enclosed stops are coloured at once.
        enclose_active_stops() ' pour pouvoir colorier instantanément les palangas enclosée.
        ' Truncation and reverb are read from the rank just made active, before the panels are
        ' repainted from the same rank.
        NumericTruncation.Value = stopRank(CInt(activeManual), CInt(activeRank)).truncationMode

        TrackBarReverb.Value = stopRank(CInt(activeManual), CInt(activeRank)).reverbTail
        LabelReverb.Text = TrackBarReverb.Value & " (ms)"

        ' Direct calls instead of Invalidate, so the panels are updated before this handler
        ' returns.
        PanelParamStop_Paint(Nothing, Nothing)
        PanelSamples_Paint(Nothing, Nothing)

    End Sub


    ' Permet d'arrêter la lecture du son correspondant à la pression d'un bouton souris IMMEDIATEMENT.
    Private Sub StopButtons_MouseUp(sender As Object, e As MouseEventArgs) Handles CB01.MouseUp, CB02.MouseUp, _
                                       CB03.MouseUp, CB04.MouseUp, CB05.MouseUp, CB06.MouseUp, CB20.MouseUp, _
                                       CB07.MouseUp, CB08.MouseUp, CB09.MouseUp, CB10.MouseUp, CB11.MouseUp, CB12.MouseUp, CB13.MouseUp, CB14.MouseUp, CB15.MouseUp, CB16.MouseUp, CB17.MouseUp, CB18.MouseUp, CB19.MouseUp, _
                                       CB21.MouseUp, CB22.MouseUp, CB23.MouseUp, CB24.MouseUp, CB25.MouseUp, _
                                       CB26.MouseUp, CB27.MouseUp, CB28.MouseUp, CB29.MouseUp, CB30.MouseUp, _
                                       CB31.MouseUp, CB32.MouseUp, CB33.MouseUp, CB34.MouseUp, CB35.MouseUp, _
                                       CB36.MouseUp, CB37.MouseUp, CB38.MouseUp, CB39.MouseUp, CB40.MouseUp, _
                                       CB41.MouseUp, CB42.MouseUp, CB43.MouseUp, CB44.MouseUp, CB45.MouseUp, _
                                       CB46.MouseUp, CB47.MouseUp, CB48.MouseUp, _
                                       CB49.MouseUp, CB50.MouseUp, CB51.MouseUp, CB52.MouseUp, CB53.MouseUp, _
                                       CB54.MouseUp, CB55.MouseUp, CB56.MouseUp, CB57.MouseUp, CB58.MouseUp, _
                                       CB59.MouseUp, CB60.MouseUp, CB61.MouseUp, CB62.MouseUp, CB63.MouseUp, _
                                       CB64.MouseUp, CB65.MouseUp, CB66.MouseUp, CB67.MouseUp, CB68.MouseUp, _
                                       CB69.MouseUp, CB70.MouseUp, CB71.MouseUp, CB72.MouseUp, CB73.MouseUp, _
                                       CB74.MouseUp, CB75.MouseUp, CB76.MouseUp, CB77.MouseUp, CB78.MouseUp, _
                                       CB79.MouseUp, CB80.MouseUp, CB81.MouseUp, CB82.MouseUp, CB83.MouseUp, _
                                       CB84.MouseUp, CB85.MouseUp, CB86.MouseUp, CB87.MouseUp, CB88.MouseUp, _
                                       CB89.MouseUp, CB90.MouseUp

        ' My.Computer.Audio.Stop ends the sound started by Audio.Play in play_pipe, so a sample
        ' lasts only while the mouse button is held.
        If soundOn Then My.Computer.Audio.Stop()

    End Sub

    Private Sub TrackBarTremulantDepth_Scroll(sender As Object, e As EventArgs) Handles TrackBarTremulantDepth.Scroll
        LabelTremDepth.Text = "Trem. Depth " & TrackBarTremulantDepth.Value
        ' The new depth is stored for the active manual and rank, and PanelParamStop_Paint reads
        ' it back from there.
        stopTremulantAmp(CInt(activeManual), CInt(activeRank)) = TrackBarTremulantDepth.Value
    End Sub

    ''' <summary>
    ''' Both parameters are untyped. The shared soundFile is cleared first, so when no file is found
    ''' it stays empty and nothing plays.
    ''' </summary>
    Public Sub play_pipe(manual, idxrank)

        ' Cette sub récupère le chemin complet du premier fichier son existant dans
        ' une série classique défini ici, puis le joue. On pourra ici si nécessaire
        ' s'adapter à d'autres séries (séries Hauptwerk...) plus tard.
        ' NB on ne lit que la première note trouvée... 

        soundFile = ""

        ' The sample set number is padded to six digits, so a sampleSet of "123" gives a folder
        ' named 000123 under prefSampleSetFolder, followed by the rank folder.
        Dim samplesetFolder = prefSampleSetFolder & "\" & Format(Val(Rank(idxrank).sampleSet), "000000") & "\" & Rank(idxrank).rankFolder & "\"

        ' If the padded folder is missing, the unpadded number is used instead, so "123" gives a
        ' folder named 123; this second path is not checked before the file search.
        If Not My.Computer.FileSystem.DirectoryExists(samplesetFolder) Then
            samplesetFolder = prefSampleSetFolder & "\" & Val(Rank(idxrank).sampleSet) & "\" & Rank(idxrank).rankFolder & "\"
        End If

        ' Ten note files are tried in a fixed order: 048 to 053, then 060 to 063. The first one
        ' that exists is the one played.
        Dim fullFileName = samplesetFolder & "048-c" & ".wav"

        If My.Computer.FileSystem.FileExists(fullFileName) Then
            soundFile = fullFileName
        Else
            fullFileName = samplesetFolder & "049-c#" & ".wav"
            If My.Computer.FileSystem.FileExists(fullFileName) Then
                soundFile = fullFileName
            Else
                fullFileName = samplesetFolder & "050-d" & ".wav"
                If My.Computer.FileSystem.FileExists(fullFileName) Then
                    soundFile = fullFileName
                Else

                    fullFileName = samplesetFolder & "051-d#" & ".wav"
                    If My.Computer.FileSystem.FileExists(fullFileName) Then
                        soundFile = fullFileName
                    Else

                        fullFileName = samplesetFolder & "052-e" & ".wav"
                        If My.Computer.FileSystem.FileExists(fullFileName) Then
                            soundFile = fullFileName
                        Else

                            fullFileName = samplesetFolder & "053-F" & ".wav"
                            If My.Computer.FileSystem.FileExists(fullFileName) Then
                                soundFile = fullFileName
                            Else

                                fullFileName = samplesetFolder & "060-c" & ".wav"
                                If My.Computer.FileSystem.FileExists(fullFileName) Then
                                    soundFile = fullFileName
                                Else

                                    fullFileName = samplesetFolder & "061-c#" & ".wav"
                                    If My.Computer.FileSystem.FileExists(fullFileName) Then
                                        soundFile = fullFileName
                                    Else

                                        fullFileName = samplesetFolder & "062-d" & ".wav"
                                        If My.Computer.FileSystem.FileExists(fullFileName) Then
                                            soundFile = fullFileName
                                        Else

                                            fullFileName = samplesetFolder & "063-d#" & ".wav"
                                            If My.Computer.FileSystem.FileExists(fullFileName) Then
                                                soundFile = fullFileName
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' An empty soundFile means none of the ten files exists, and the click then plays nothing
        ' and shows no message.
        If soundFile <> "" Then
            My.Computer.Audio.Play(soundFile)
        End If

    End Sub


#End Region

#Region "MENU PARAMETRES / Options Menu Panel"

    ''' <summary>
    ''' Each background picker sets bkGroundStyle from 1 to 6, removes its own border and gives the
    ''' other five Fixed3D, so only the chosen picture looks flat. It then fills customImage and
    ''' points backImgObj at the chosen PictureBox.
    ''' </summary>
    Private Sub PictureBoxBkGrnd1_Click(sender As Object, e As EventArgs) Handles PictureBoxBkGrnd1.Click
        bkGroundStyle = 1
        PictureBoxBkGrnd1.BorderStyle = BorderStyle.None
        PictureBoxBkGrnd2.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd3.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd4.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd5.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd6.BorderStyle = BorderStyle.Fixed3D
        ' Styles 1 to 5 use the same required value and folder and differ only in the image file
        ' name.
        customImage.required = "000001"
        customImage.folder = "HauptwerkStandardImages/"
        customImage.name = "SeamlessBackgrounds-WoodPanelling-HorizontalGrain-001.png"
        backImgObj = PictureBoxBkGrnd1
    End Sub


    Private Sub PictureBoxBkGrnd2_Click(sender As Object, e As EventArgs) Handles PictureBoxBkGrnd2.Click
        bkGroundStyle = 2
        PictureBoxBkGrnd2.BorderStyle = BorderStyle.None
        PictureBoxBkGrnd1.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd3.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd4.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd5.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd6.BorderStyle = BorderStyle.Fixed3D
        customImage.required = "000001"
        customImage.folder = "HauptwerkStandardImages/"
        customImage.name = "SeamlessBackgrounds-WoodPanelling-HorizontalGrain-006.png"
        backImgObj = PictureBoxBkGrnd2
    End Sub

    Private Sub PictureBoxBkGrnd3_Click(sender As Object, e As EventArgs) Handles PictureBoxBkGrnd3.Click
        bkGroundStyle = 3
        PictureBoxBkGrnd3.BorderStyle = BorderStyle.None
        PictureBoxBkGrnd1.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd2.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd4.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd5.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd6.BorderStyle = BorderStyle.Fixed3D
        customImage.required = "000001"
        customImage.folder = "HauptwerkStandardImages/"
        customImage.name = "SeamlessBackgrounds-WoodPanelling-HorizontalGrain-011.png"
        backImgObj = PictureBoxBkGrnd3
    End Sub

    Private Sub PictureBoxBkGrnd4_Click(sender As Object, e As EventArgs) Handles PictureBoxBkGrnd4.Click
        bkGroundStyle = 4
        PictureBoxBkGrnd4.BorderStyle = BorderStyle.None
        PictureBoxBkGrnd1.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd2.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd3.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd5.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd6.BorderStyle = BorderStyle.Fixed3D
        customImage.required = "000001"
        customImage.folder = "HauptwerkStandardImages/"
        customImage.name = "SeamlessBackgrounds-WoodPanelling-HorizontalGrain-015.png"
        backImgObj = PictureBoxBkGrnd4
    End Sub


    Private Sub PictureBoxBkGrnd5_Click(sender As Object, e As EventArgs) Handles PictureBoxBkGrnd5.Click
        bkGroundStyle = 5
        PictureBoxBkGrnd5.BorderStyle = BorderStyle.None
        PictureBoxBkGrnd1.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd2.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd3.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd4.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd6.BorderStyle = BorderStyle.Fixed3D
        customImage.required = "000001"
        customImage.folder = "HauptwerkStandardImages/"
        customImage.name = "SeamlessBlackMetalPanel01.png"
        backImgObj = PictureBoxBkGrnd5
    End Sub

    Private Sub PictureBoxBkGrnd6_Click(sender As Object, e As EventArgs) Handles PictureBoxBkGrnd6.Click
        bkGroundStyle = 6
        PictureBoxBkGrnd6.BorderStyle = BorderStyle.None
        PictureBoxBkGrnd1.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd2.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd3.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd4.BorderStyle = BorderStyle.Fixed3D
        PictureBoxBkGrnd5.BorderStyle = BorderStyle.Fixed3D
        ' Style 6 uses a different required value and a different folder from the other five
        ' styles.
        customImage.required = "001154"
        customImage.folder = "background_Images/"
        ' Keeps the image name only when it is the name of the image file the user chose, so that
        ' choice survives switching to style 6; a stock name of styles 1 to 5 gives way.
        If customImage.name <> Path.GetFileName(customImage.file) Then customImage.name = "Orgue St-Louis Invalides 1016-680.jpg"
        backImgObj = PictureBoxBkGrnd6
    End Sub


#End Region

#Region "MENU TEMPLATE"

    ''' <summary>
    ''' init_All_New runs before the dialog opens, so pressing Cancel still leaves the program
    ''' reset, with no pattern loaded.
    ''' </summary>
    Private Sub Open_Personal_Template(sender As Object, e As EventArgs) Handles MenuOpenPersonalTemplate.Click

        init_All_New()
        Dim fileNameReturned As String = String.Empty

        OpenFileDialog1.FileName = fileNameReturned
        ' The dialog starts in the "pat files" folder under the program's startup path and lists
        ' only .PAT files.
        OpenFileDialog1.InitialDirectory = Application.StartupPath & "\pat files"
        OpenFileDialog1.DefaultExt = "PAT"
        OpenFileDialog1.Filter = "Sample Set Pattern (*.PAT)|*.PAT;*.pat"

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            fileNameReturned = OpenFileDialog1.FileName
            PatternName = OpenFileDialog1.SafeFileName
            ' iniFile gets the full path that Load_Required_Infos reads, while PatternName keeps
            ' only the file name for display.
            iniFile = fileNameReturned ' iniFile prend, non plus la valeur d'un fichier PAT interne à l'Appli... mais l'externe chargé par l'utilisateur...

            TextBoxPatternName.Text = PatternName

            open_a_pattern(PatternName)

            ' This runs after open_a_pattern, which sets allowCustomSamplesetODF to True, so for
            ' an unregistered copy the order of these two steps decides the final value.
            If registred = False Then
                allowCustomSamplesetODF = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' The file that is read is always iniFile; PatternName is only the name shown, and it need not
    ''' match the file name.
    ''' </summary>
    Private Sub Open_Default_Template(sender As Object, e As EventArgs) Handles MenuOpenDefaultTemplate.Click

        init_All_New()
        iniFile = Application.StartupPath & "\pat files\fenverex.pat"
        PatternName = "FENVEREX 2013.pat"
        TextBoxPatternName.Text = PatternName

        open_a_pattern(PatternName)

    End Sub

    Private Sub OpenFenverexExtendedTemplate(sender As Object, e As EventArgs) Handles MenuOpenFenverexExtendedTemplate.Click

        init_All_New()
        iniFile = Application.StartupPath & "\pat files\fenverex_extended.pat"
        PatternName = "FENVEREX_Extended.pat"
        TextBoxPatternName.Text = PatternName


        open_a_pattern(PatternName)

    End Sub

    Private Sub Menu_OpenStAnneMoseleyTemplate_Click(sender As Object, e As EventArgs) Handles MenuOpenStAnneMoseleyTemplate.Click
        init_All_New()
        iniFile = Application.StartupPath & "\pat files\STE-ANNE.pat"
        PatternName = "STE-ANNE.pat"
        TextBoxPatternName.Text = PatternName
        open_a_pattern(PatternName)
    End Sub


    ''' <summary>
    ''' Clears everything and runs init_remaining without loading any pattern, so the menus that
    ''' open_a_pattern enables keep their current state.
    ''' </summary>
    Private Sub Menu_Reset_All(sender As Object, e As EventArgs) Handles MenuResetAll.Click
        init_All_New()
        init_remaining()
    End Sub

    ''' <summary>
    ''' The End statement stops the program at once, without the form's normal closing sequence.
    ''' </summary>
    Private Sub Quit(sender As Object, e As EventArgs) Handles MenuQuit.Click
        End
    End Sub

    ''' <summary>
    ''' Loading order matters: the required packages and ranks are read from iniFile first, then the
    ''' rank texts, stops, enclosures and remaining settings are built from them.
    ''' </summary>
    Private Sub open_a_pattern(patName)
        ' permet d' ouvrir un fichier de Pattern ( Fenverex.pat par ex.) et d'en charger le contenu 
        ' dans toutes les structures ad'hoc et donc tous les libellés du programme.

        ' Only Open_Personal_Template and write_required turn it off for the unregistered program.
        allowCustomSamplesetODF = True

        ' Load_Required_Infos reads iniFile, so the caller assigns the path before these calls.
        Load_Required_Infos()
        Load_Ranks_Infos_from_PAT_file()

        init_rank_textes()
        init_stops_Infos()
        init_enclosures()
        init_remaining()

        ' These menus are enabled only after a pattern has been loaded.
        Menu_Load_Custom_Organ_Setting.Enabled = True

        Menu_Options.Enabled = True
        Menu_Parameters.Enabled = True
        Menu_Tools.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads up to ten sections, named required01 to required10, from iniFile. The section name
    ''' comes from Format(i + 1, "00"), so i = 0 gives "required01". value holds 0 and is passed to
    ''' every read_ini call.
    ''' </summary>
    Private Sub Load_Required_Infos()

        Dim i
        Dim section, key, value

        ' When the file is missing, nothing is read and requiredCount and the package arrays keep
        ' their earlier contents.
        If My.Computer.FileSystem.FileExists(iniFile) Then
            requiredCount = 0
            For i = 0 To 9
                Try


                    section = "required" & Format(i + 1, "00")
                    key = "PackageID"
                    value = 0
                    PackageID(i) = Read_inifile.read_ini(iniFile, section, key, value)


                    ' A PackageID of zero skips the section's other keys. Entries are stored at
                    ' index i, not at index requiredCount, so a package found only in required03
                    ' lands at index 2 while requiredCount becomes 1.
                    If PackageID(i) <> 0 Then


                        key = "name"
                        packageName(i) = Read_inifile.read_ini(iniFile, section, key, value)

                        key = "Shortname"
                        packageShortName(i) = Read_inifile.read_ini(iniFile, section, key, value)


                        key = "supplierID"
                        SupplierID(i) = Read_inifile.read_ini(iniFile, section, key, value)

                        key = "supplierName"
                        SupplierName(i) = Read_inifile.read_ini(iniFile, section, key, value)

                        key = "minimumVersion"
                        MinimumVersion(i) = Read_inifile.read_ini(iniFile, section, key, value)

                        requiredCount += 1
                    End If
                Catch

                    ' An error in one section shows the message for each language flag that is
                    ' set, and the loop goes on to the next section, so a file with several bad
                    ' sections shows several messages.
                    If French Then MsgBox("Votre fichier Pat comporte une erreur dans la section [Required]")
                    If Italian Then MsgBox("il Vostro file Pat contiene un errore nella sezione [Required]")
                    If English Then MsgBox("There is an error in the section [Required] of your Pat file")
                End Try
            Next
        End If


    End Sub

#End Region

End Class
