' Loads a custom organ data file chosen by the user and copies its settings into the form's shared
' state and controls. Every value comes from read_inifile.read_ini, which looks up one key in one
' section of the file and takes the given default when the key is missing. The load runs in a
' fixed order: CONSOLE settings, the layout position sections, the PATTERN check, then the RANK_nn
' and STOP_jkk sections, then COUPLERS, and finally the panels are repainted. The pattern check
' must stay before the rank and stop sections, because a mismatch returns before those are read.
' image_not_found is the message helper used when a custom background image cannot be opened.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu handler for loading a custom organ setting. If the dialog is cancelled, a message
    ''' appears and the method returns before any state is touched. The French, Italian and English
    ''' flags are each tested separately, so every flag that is set shows its own message.
    ''' </summary>
    Public Sub Load_CustomOrgan_Setting(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Load_Custom_Organ_Setting.Click

        ' These are declared As Object, so loop counters and defaults are late bound: Format(j,
        ' "00"), j.ToString and the & joins work on the boxed value, and each read result is
        ' converted when it is assigned to a typed field.
        Dim i, j, k, p, m As Object
        Dim default_value As Object
        Dim result As Object
        Dim keyname, section As Object
        Dim filePath As String = String.Empty

        ' The dialog opens in a "COD files" folder under the application's startup directory, with
        ' a suggested file name and a *.COD filter.
        OpenFileDialog1.InitialDirectory = Application.StartupPath & "\COD files"
        OpenFileDialog1.DefaultExt = "COD"
        OpenFileDialog1.FileName = "Fenverex.cod"
        OpenFileDialog1.Filter = "Custom Organ Data (*.COD)|*.COD"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            filePath = OpenFileDialog1.FileName
            ' The raw file text is shown in RTBox as plain text only; every setting below is read
            ' again from filePath by section and key, not parsed from this text.
            RTBox.LoadFile(filePath, RichTextBoxStreamType.PlainText)
        Else
            If French Then
                MsgBox("Fenverex ne peux pas ouvrir ce fichier")
            End If
            If Italian Then
                MsgBox("Fenverex non può aprire questo file")
            End If
            If English Then
                MsgBox("Fenverex cannot open this file")
            End If
            Exit Sub
        End If

        ' Both ODF buttons turn IndianRed as soon as a file is accepted, before any key is read,
        ' so they change even when the load later stops at the pattern check.
        Button_Edit_ODF.BackColor = Color.IndianRed
        Button_Save_ODF.BackColor = Color.IndianRed

        'get texts
        section = "CONSOLE"
        keyname = "name"
        default_value = "NoName"
        TextBoxOrganName.Text = read_inifile.read_ini(filePath, section, keyname, default_value)

        'get manuals def
        For j = 0 To nbr_of_manuals - 1
            ' The default number of keys is 32 for the pedal and 49 for every other manual. The
            ' key name carries the index, so manual index 2 reads "key(2)".
            If j = Pedal Then
                default_value = 32
            Else
                default_value = 49
            End If
            keyname = "key(" & j & ")"
            manual(j).numberOfKeys = read_inifile.read_ini(filePath, section, keyname, default_value)
            ' The activation and divisional keys use the manual's name as a prefix. Only "Y", in
            ' any case, activates the manual; a missing key, "N" or any other text deactivates it.
            keyname = manual(j).name & "_Actived"
            default_value = "N"
            Dim res As String
            res = read_inifile.read_ini(filePath, section, keyname, default_value)
            If res.ToUpper = "Y" Then
                manual(j).is_Actived = True
            Else
                manual(j).is_Actived = False
            End If
            keyname = manual(j).name & "_Divisionals"
            default_value = "10"
            ' The divisional count is converted to Integer by implicit conversion, so text that is
            ' not numeric makes this line throw. The value goes to the NumericUpDown for this
            ' manual index, and assigning a value outside that control's Minimum–Maximum range
            ' also throws.
            Dim divCount As Integer = read_inifile.read_ini(filePath, section, keyname, default_value)
            If j = Pedal Then NumericPedal.Value = divCount
            If j = Great Then NumericGreat.Value = divCount
            If j = Swell Then NumericSwell.Value = divCount
            If j = Positive Then NumericPositive.Value = divCount
            If j = choir Then NumericChoir.Value = divCount
        Next
        ' Custom screen Height
        keyname = "screenH"
        default_value = 680
        ' Screen height and width default to 680 and 1016, and each value is mirrored into its
        ' numeric control.
        screenH = read_inifile.read_ini(filePath, section, keyname, default_value)
        NumericScreenH.Value = screenH
        ' Custom screen width
        keyname = "screenW"
        default_value = 1016
        screenW = read_inifile.read_ini(filePath, section, keyname, default_value)
        NumericScreenw.Value = screenW
        ' Only a width other than 1016 ticks the lock box. A width of exactly 1016 leaves the box
        ' as it was and does not untick it.
        If screenW <> 1016 Then
            CheckBoxLockScreenSize.Checked = True
        End If
        ' Background Image
        keyname = "bkgroundImg"
        default_value = 1
        bkGroundStyle = read_inifile.read_ini(filePath, section, keyname, default_value)
        ' Styles 2 to 6 call the matching picture click handler. Every other value, including 1, 0
        ' or anything out of range, selects image 1. The handlers are called with Nothing for
        ' sender and e, so they must not depend on either argument.
        Select Case bkGroundStyle
            Case 2
                PictureBoxBkGrnd2_Click(Nothing, Nothing)
            Case 3
                PictureBoxBkGrnd3_Click(Nothing, Nothing)
            Case 4
                PictureBoxBkGrnd4_Click(Nothing, Nothing)
            Case 5
                PictureBoxBkGrnd5_Click(Nothing, Nothing)
            Case 6
                PictureBoxBkGrnd6_Click(Nothing, Nothing)
            Case Else
                PictureBoxBkGrnd1_Click(Nothing, Nothing)
        End Select


        ' Style 6 has already run PictureBoxBkGrnd6_Click above; this block then loads the custom
        ' picture. If Image.FromFile throws for any reason, a message names the image and folder,
        ' and both the style and the picture fall back to 1.
        If bkGroundStyle = 6 Then
            ' retrieve Custom image package and check presence ...
            keyname = "imagePackage"
            default_value = "001154"
            customImage.required = read_inifile.read_ini(filePath, section, keyname, default_value)
            keyname = "imageFolder"
            default_value = ""
            ' default_value stays "" for imageFile and imageName as well, so a missing file key
            ' leaves an empty path and the load falls into the Catch.
            customImage.folder = read_inifile.read_ini(filePath, section, keyname, default_value)
            keyname = "imageFile"
            customImage.file = read_inifile.read_ini(filePath, section, keyname, default_value)
            keyname = "imageName"
            customImage.name = read_inifile.read_ini(filePath, section, keyname, default_value)

            Try
                PictureBoxBkGrnd6.Image = Image.FromFile(customImage.file)
                backImgObj = PictureBoxBkGrnd6
            Catch
                image_not_found(customImage.name, customImage.folder)
                bkGroundStyle = 1
                PictureBoxBkGrnd1_Click(Nothing, Nothing)
            End Try
        End If

        ' Retrieve draw stop style
        keyname = "drawstopStyle"
        default_value = 0
        knobSelectedStyle = read_inifile.read_ini(filePath, section, keyname, default_value)

        ' Values 0 to 10 each call one drawstop style handler. Any other value calls none, so the
        ' previously applied style stays on screen while knobSelectedStyle holds the value read
        ' from the file.
        Select Case knobSelectedStyle
            Case 0
                WhiteSmall(Nothing, Nothing)
            Case 1
                WhiteLarge(Nothing, Nothing)
            Case 2
                WoodSmall(Nothing, Nothing)
            Case 3
                WoodLarge(Nothing, Nothing)
            Case 4
                RectangleWhite(Nothing, Nothing)
            Case 5
                RectangleWood(Nothing, Nothing)
            Case 6
                WhiteVeryLarge(Nothing, Nothing)
            Case 7
                WoodVeryLarge(Nothing, Nothing)
            Case 8
                WhiteTab(Nothing, Nothing)
            Case 9
                RedTab(Nothing, Nothing)
            Case 10
                YellowTab(Nothing, Nothing)
        End Select
        ' retrieve stops knobs position
        section = "STOPKNOBS"
        ' For each rank knob, X goes through Val, which reads leading digits and gives 0 for text
        ' that is not numeric ("12abc" gives 12), while Y uses implicit conversion. The forced
        ' fields keep the loaded position. default_value is reset to 0 on each pass because the
        ' style read at the end of the previous pass leaves it at 2.
        For j = 0 To nbr_Of_Ranks - 1
            default_value = 0
            keyname = "SK_X" + j.ToString
            stopKnob(j).x = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
            stopKnob(j).forcedX = stopKnob(j).x
            keyname = "SK_Y" + j.ToString
            stopKnob(j).y = read_inifile.read_ini(filePath, section, keyname, default_value)
            stopKnob(j).forcedY = stopKnob(j).y
            keyname = "SK_Style" + j.ToString
            default_value = 2
            stopKnob(j).controlStyleID = read_inifile.read_ini(filePath, section, keyname, default_value)
        Next
        ' retrieve coupler knobs position
        section = "COUPLERKNOBS"
        ' Couplers follow the same pattern as the stop knobs, using CK_ keys, for example "CK_X3",
        ' with a default style of 2.
        For j = 0 To nbr_of_couplers - 1
            default_value = 0
            keyname = "CK_X" + j.ToString
            coupler(j).x = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
            coupler(j).forcedX = coupler(j).x
            keyname = "CK_Y" + j.ToString
            coupler(j).y = read_inifile.read_ini(filePath, section, keyname, default_value)
            coupler(j).forcedY = coupler(j).y
            default_value = 2
            keyname = "CK_Style" + j.ToString
            coupler(j).controlStyleID = read_inifile.read_ini(filePath, section, keyname, default_value)
        Next
        ' retrieve trem knobs position
        section = "TREMKNOBS"
        ' One tremulant knob per manual, read from TK_ keys with the same X, Y and style defaults
        ' as the couplers.
        For j = 0 To nbr_of_manuals - 1
            default_value = 0
            keyname = "TK_X" + j.ToString
            tremulant(j).x = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
            tremulant(j).forcedX = tremulant(j).x
            keyname = "TK_Y" + j.ToString
            tremulant(j).y = read_inifile.read_ini(filePath, section, keyname, default_value)
            tremulant(j).forcedY = tremulant(j).y
            default_value = 2
            keyname = "TK_Style" + j.ToString
            tremulant(j).controlStyleID = read_inifile.read_ini(filePath, section, keyname, default_value)
        Next
        ' retrieve manual's position
        section = "MANUALSPOS"
        ' Unlike the knob sections, Man_Style keeps default_value at 0, so a missing style key
        ' gives 0 rather than 2.
        For j = 0 To nbr_of_manuals - 1
            default_value = 0
            keyname = "Man_X" + j.ToString
            manual(j).x = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
            manual(j).forcedX = manual(j).x
            keyname = "Man_Y" + j.ToString
            manual(j).y = read_inifile.read_ini(filePath, section, keyname, default_value)
            manual(j).forcedY = manual(j).y
            keyname = "Man_Style" + j.ToString
            manual(j).controlStyleID = read_inifile.read_ini(filePath, section, keyname, default_value)
        Next
        ' retrieve labels position
        section = "LABELSPOS"
        ' Label positions and styles per manual come from Lab_ keys; every missing key gives 0.
        For j = 0 To nbr_of_manuals - 1
            default_value = 0
            keyname = "Lab_X" + j.ToString
            manual(j).labelPosX = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
            manual(j).labelForcedX = manual(j).labelPosX
            keyname = "Lab_Y" + j.ToString
            manual(j).labelPosY = read_inifile.read_ini(filePath, section, keyname, default_value)
            manual(j).labelForcedY = manual(j).labelPosY
            keyname = "Lab_Style" + j.ToString
            manual(j).labelControlStyleID = read_inifile.read_ini(filePath, section, keyname, default_value)
        Next
        ' retrieve swellbox position
        section = "SWELLBOXPOS"
        ' need_SwellBox is set when either the swell box X or Y is above 0. It is never cleared
        ' here, so a True left from earlier state stays True when both are 0.
        For j = 0 To nbr_of_manuals - 1
            default_value = 0
            keyname = "Swe_X" + j.ToString
            manual(j).swellBoxX = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
            manual(j).swellBoxForcedX = manual(j).swellBoxX

            If manual(j).swellBoxForcedX > 0 Then
                manual(j).need_SwellBox = True
            End If

            keyname = "Swe_Y" + j.ToString
            manual(j).swellBoxY = read_inifile.read_ini(filePath, section, keyname, default_value)
            manual(j).swellBoxForcedY = manual(j).swellBoxY
            If manual(j).swellBoxForcedY > 0 Then
                manual(j).need_SwellBox = True
            End If
            keyname = "Swe_Style" + j.ToString
            manual(j).swellboxControlStyleID = read_inifile.read_ini(filePath, section, keyname, default_value)
        Next

        section = "PATTERN"
        keyname = "RequiredPattern"
        default_value = "error, the name of the pattern is missing"
        ' A missing RequiredPattern key gives the default error text, which is then compared like
        ' any other name. Uppercasing both sides makes the check case-insensitive.
        requiredPattern = read_inifile.read_ini(filePath, section, keyname, default_value)
        requiredPattern = requiredPattern.ToUpper

        'check if required pattern is loaded
        If requiredPattern <> patternName.ToUpper Then
            ' On a mismatch the user is told which pattern to load, then init_All_New and
            ' init_remaining run and the method returns. Ranks, stops and couplers are never read,
            ' but every CONSOLE and position value above was already assigned before those two
            ' calls run.
            If French Then
                MsgBox("ALERTE ! Pour construire cet orgue vous devez charger d'abord le fichier Pat suivant  :" & vbCrLf & requiredPattern)
            End If
            If Italian Then
                MsgBox("ATTENZIONE! Per costruire questo organo è necessario caricare  prima il seguente file Pat  :" & vbCrLf & requiredPattern)
            End If
            If English Then
                MsgBox("ALERT ! To build this organ you needs to load first the following pattern  :" & vbCrLf & requiredPattern)
            End If
            init_All_New()
            init_remaining()
            Exit Sub
        End If

        ' retrieve ranks definitions
        For j = 0 To nbr_Of_Ranks - 1
            ' Section names have a two-digit index, so rank 3 reads "[RANK_03]".
            section = "RANK_" & Format(j, "00")
            keyname = "sampleSet"
            default_value = ""
            Rank(j).sampleSet = read_inifile.read_ini(filePath, section, keyname, default_value)
            keyname = "sampleFolder"
            default_value = ""
            Rank(j).rankFolder = read_inifile.read_ini(filePath, section, keyname, default_value)
            keyname = "rankNumber"
            default_value = ""
            Rank(j).rankNumber = read_inifile.read_ini(filePath, section, keyname, default_value)
            keyname = "rankName"
            default_value = ""
            Rank(j).rankName = read_inifile.read_ini(filePath, section, keyname, default_value)
            keyname = "releaseFolder"
            default_value = ""
            Rank(j).NormalReleaseFolder = read_inifile.read_ini(filePath, section, keyname, default_value)
            ' A separate-release flag is "Y" when its folder is given and "N" when it is empty.
            If Rank(j).NormalReleaseFolder <> "" Then
                Rank(j).withSeparateNormalRelease = "Y"
            Else
                Rank(j).withSeparateNormalRelease = "N"
            End If
            keyname = "mediumReleaseFolder"

            Rank(j).mediumReleaseFolder = read_inifile.read_ini(filePath, section, keyname, default_value)
            ' mediumDuration is read only when a medium release folder is given. Otherwise the
            ' field keeps whatever value it held before this load; the short release block works
            ' the same way.
            If Rank(j).mediumReleaseFolder <> "" Then
                Rank(j).withSeparateMediumRelease = "Y"
                keyname = "mediumDuration"
                Rank(j).mediumDuration = read_inifile.read_ini(filePath, section, keyname, default_value)
            Else
                Rank(j).withSeparateMediumRelease = "N"
            End If

            keyname = "shortReleaseFolder"
            Rank(j).shortReleaseFolder = read_inifile.read_ini(filePath, section, keyname, default_value)
            If Rank(j).shortReleaseFolder <> "" Then
                Rank(j).withSeparateShortRelease = "Y"
                keyname = "shortDuration"
                Rank(j).shortDuration = read_inifile.read_ini(filePath, section, keyname, default_value)
            Else
                Rank(j).withSeparateShortRelease = "N"
            End If

        Next
        ' retrieve stops definitions 
        totalStopsCount = 0
        For j = 0 To nbr_of_manuals - 1
            manual(j).Has_Stops = False
            For k = 0 To nbr_Of_Ranks
                ' The section name is the one-digit manual index followed by the two-digit rank
                ' index, so manual 1 with rank 7 reads "[STOP_107]". k runs from 0 through
                ' nbr_Of_Ranks inclusive.
                section = "STOP_" & Format(j, "0") & Format(k, "00")
                keyname = "checked"
                default_value = "N"
                ' "checked" is uppercased before the comparison. Any checked stop marks its manual
                ' as having stops; Has_Stops was reset to False just before this loop.
                result = read_inifile.read_ini(filePath, section, keyname, default_value).ToUpper
                If result = "Y" Then
                    stopRank(j, k).boxChecked = True
                    manual(j).Has_Stops = True
                    totalStopsCount += 1
                Else
                    stopRank(j, k).boxChecked = False
                End If

                keyname = "isStereo"
                ' isStereo uses the same "N" default but is not uppercased, so only an exact "Y"
                ' sets it.
                result = read_inifile.read_ini(filePath, section, keyname, default_value)
                If result = "Y" Then
                    stopRank(j, k).isStereo = True
                Else
                    stopRank(j, k).isStereo = False
                End If

                keyname = "pipesLayout"
                default_value = 1
                stopRank(j, k).pipesLayout = read_inifile.read_ini(filePath, section, keyname, default_value)

                keyname = "displayedname"
                ' The displayed name defaults to the rank name read in the RANK_nn loop above,
                ' which is why that loop must run first.
                default_value = Rank(k).rankName
                stopRank(j, k).displayedName = read_inifile.read_ini(filePath, section, keyname, default_value)

                keyname = "volume36"
                default_value = 0
                stopRank(j, k).volume36 = read_inifile.read_ini(filePath, section, keyname, default_value)

                keyname = "volume96"
                default_value = 0
                stopRank(j, k).volume96 = read_inifile.read_ini(filePath, section, keyname, default_value)

                keyname = "pitch36"
                default_value = 0
                stopRank(j, k).pitch36 = read_inifile.read_ini(filePath, section, keyname, default_value)

                keyname = "pitch96"
                default_value = 0
                stopRank(j, k).pitch96 = read_inifile.read_ini(filePath, section, keyname, default_value)

                keyname = "transpo"
                default_value = 0
                stopRank(j, k).transpo = read_inifile.read_ini(filePath, section, keyname, default_value)

                keyname = "enclosure"
                default_value = ""
                ' Val turns the "" default into 0, so a missing enclosure key gives 0.
                stopRank(j, k).enclosure = Val(read_inifile.read_ini(filePath, section, keyname, default_value))

                keyname = "swellBoxModel"
                default_value = 0
                stopRank(j, k).swellBoxModel = Val(read_inifile.read_ini(filePath, section, keyname, default_value))

                keyname = "tremulant"
                default_value = 0
                stopRank(j, k).tremulantID = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
                keyname = "tremulantAmp"
                default_value = 0
                stopTremulantAmp(j, k) = Val(read_inifile.read_ini(filePath, section, keyname, default_value))

                keyname = "tremulantModel"
                default_value = 0
                stopRank(j, k).tremulantModel = Val(read_inifile.read_ini(filePath, section, keyname, default_value))

                keyname = "reverbTail"
                default_value = manualBasicCode
                ' A missing reverbTail key falls back to manualBasicCode, converted through Val.
                stopRank(j, k).reverbTail = Val(read_inifile.read_ini(filePath, section, keyname, default_value))
                ' write_ranks_settings keeps the truncation mode in the stop's [RANK_nn] section.
                keyname = "truncationMode"
                default_value = 1
                ' Because this key is read from the rank's section, every manual's stop on the
                ' same rank gets the same truncation mode.
                stopRank(j, k).truncationMode = Val(read_inifile.read_ini(filePath, "RANK_" & Format(k, "00"), keyname, default_value))
            Next
        Next

        ' The console and sample panels are repainted once the ranks and stops are loaded, with
        ' Nothing for both event arguments.
        PanelConsole_Paint(Nothing, Nothing)
        PanelSamples_Paint(Nothing, Nothing)

        'get coupler defs
        section = "COUPLERS"
        default_value = "N"
        keyname = "c01"
        ' Every coupler box is cleared first, so only the couplers this file sets with "Y" stay
        ' checked.
        For Each box As CheckBox In PanelCouplers.Controls.OfType(Of CheckBox)()
            box.Checked = False
        Next
        ' Keys c01 to c38 map one to one onto CheckBoxCoupler01 to CheckBoxCoupler38, each with
        ' the "N" default and an uppercased comparison against "Y".
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler01.Checked = True
        End If
        keyname = "c02"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler02.Checked = True
        End If
        keyname = "c03"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler03.Checked = True
        End If
        keyname = "c04"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler04.Checked = True
        End If
        keyname = "c05"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler05.Checked = True
        End If
        keyname = "c06"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler06.Checked = True
        End If
        keyname = "c07"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler07.Checked = True
        End If
        keyname = "c08"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler08.Checked = True
        End If
        keyname = "c09"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler09.Checked = True
        End If
        keyname = "c10"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler10.Checked = True
        End If
        keyname = "c11"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler11.Checked = True
        End If
        keyname = "c12"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler12.Checked = True
        End If
        keyname = "c13"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler13.Checked = True
        End If
        keyname = "c14"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler14.Checked = True
        End If
        keyname = "c15"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler15.Checked = True
        End If
        keyname = "c16"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler16.Checked = True
        End If
        keyname = "c17"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler17.Checked = True
        End If
        keyname = "c18"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler18.Checked = True
        End If
        keyname = "c19"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler19.Checked = True
        End If
        keyname = "c20"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler20.Checked = True
        End If
        keyname = "c21"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler21.Checked = True
        End If
        keyname = "c22"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler22.Checked = True
        End If
        keyname = "c23"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler23.Checked = True
        End If
        keyname = "c24"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler24.Checked = True
        End If
        keyname = "c25"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler25.Checked = True
        End If
        keyname = "c26"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler26.Checked = True
        End If
        keyname = "c27"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler27.Checked = True
        End If
        keyname = "c28"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler28.Checked = True
        End If
        keyname = "c29"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler29.Checked = True
        End If
        keyname = "c30"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler30.Checked = True
        End If
        keyname = "c31"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler31.Checked = True
        End If
        keyname = "c32"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler32.Checked = True
        End If
        keyname = "c33"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler33.Checked = True
        End If
        keyname = "c34"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler34.Checked = True
        End If
        keyname = "c35"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler35.Checked = True
        End If
        keyname = "c36"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler36.Checked = True
        End If
        keyname = "c37"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler37.Checked = True
        End If
        keyname = "c38"
        If read_inifile.read_ini(filePath, section, keyname, default_value).toupper = "Y" Then
            CheckBoxCoupler38.Checked = True
        End If

        ' After the load, the Great manual is made active, with its radio button, and activeRank
        ' is set to nbr_Of_Ranks.
        activeManual = Great
        RadioButtonGreat.Checked = True
        activeRank = nbr_Of_Ranks

        ' All four panels are repainted so they show the loaded state for the active manual and
        ' rank.
        PanelConsole_Paint(Nothing, Nothing)
        PanelSamples_Paint(Nothing, Nothing)
        PanelRank_Paint(Nothing, Nothing)
        PanelParamStop_Paint(Nothing, Nothing)

        If requiredPattern <> patternName.ToUpper Then
            ' Here .ToUpper applies only to the final literal; requiredPattern was already
            ' uppercased above, so the whole message still comes out in capitals.
            FormODF.RTB.Text = "Please, load the right pattern (" & requiredPattern & ") and try again.".ToUpper
        Else
            FormODF.RTB.Text = "Please, check your organ (authorised manuals, number of notes, enclosures ...) then press ""CREATE CUSTOM ORGAN""".ToUpper
        End If

        ' totalStopsCount is converted to text by implicit conversion. The Save COD button becomes
        ' visible only when the load reaches this point; a cancel or a pattern mismatch returns
        ' earlier and leaves it as it was.
        TextBoxNbTotalStops.Text = totalStopsCount
        ButtonSaveCOD.Visible = True

    End Sub

    ''' <summary>The message of an image that can't be read, in the language chosen.</summary>
    Private Sub image_not_found(name As String, folder As String)
        ' Each language flag is tested on its own, so the message appears once for every flag that
        ' is set, with the image name on the first line and the folder on the second.
        If French Then
            MsgBox("Fenverex ne trouve pas votre image " & name & vbCrLf & "dans le dossier " & folder)
        End If
        If Italian Then
            MsgBox("Fenverex non trova la vostra immagine " & name & vbCrLf & "nella cartella " & folder)
        End If
        If English Then
            MsgBox("Fenverex does not find your image " & name & vbCrLf & "in the folder " & folder)
        End If
    End Sub

End Class
