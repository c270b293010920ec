Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    ' START : language, licence file, paths, arrays, then a new organ
    '-------------------------------------------------------------------------------
    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Kept for the About box, which shows it after the title.
        version = My.Application.Info.Version.ToString

        ' data\language.txt holds FR, IT or EN on its first line; English when absent.
        languageFile = Application.StartupPath & "\data\language.txt"
        Dim language As String = "EN"
        ' An empty file makes FirstOrDefault return Nothing, and the appended "" turns that into
        ' an empty string, so the result is English rather than an error. A first line of " fr "
        ' becomes "FR" after Trim and ToUpper.
        If File.Exists(languageFile) Then language = (File.ReadAllLines(languageFile).FirstOrDefault() & "").Trim.ToUpper
        French = (language = "FR")
        Italian = (language = "IT")
        ' Exactly one language flag ends up true: any value other than FR or IT, including an
        ' empty line, selects English. The help and error messages depend on this.
        English = Not (French Or Italian)
        ' FormRegister writes it; nothing here reads it, so the program stays unregistered.
        licenseFile = Application.StartupPath & "\data\license.txt"

        ' ReDim without Preserve clears the arrays. Each gets ten slots, 0 to 9, matching the
        ' sections required01 to required10 that Load_Required_Infos reads and the loop in
        ' ButtonInfos_Click.
        ReDim PackageID(9), packageName(9), packageShortName(9), SupplierID(9), SupplierName(9), MinimumVersion(9)
        ' The first index runs from 0 to 5 and is indexed by activeManual. The second covers rank
        ' indexes 0 to nbr_Of_Ranks.
        ReDim stopTremulantAmp(5, nbr_Of_Ranks)
        ReDim swBoxID(5)

        ' FormPaths writes both files into the data folder, and asks for them when one is missing.
        Directory.CreateDirectory(Application.StartupPath & "\data")
        Dim packagePathFile As String = Application.StartupPath & "\data\package_path.txt"
        Dim customPathFile As String = Application.StartupPath & "\data\custom_path.txt"
        ' The dialog is modal, so both files are checked again after it closes. A file that is
        ' still missing leaves its folder variable unchanged.
        If Not (File.Exists(packagePathFile) And File.Exists(customPathFile)) Then FormPaths.ShowDialog()
        If File.Exists(packagePathFile) Then prefSampleSetFolder = File.ReadAllText(packagePathFile).Trim
        If File.Exists(customPathFile) Then prefCustomOrganFolder = File.ReadAllText(customPathFile).Trim
        ' ODF output starts in the custom organ folder.
        ODF_Path = prefCustomOrganFolder

        ' Starts at the bottom of the authorized range, which TextBoxUniqueID_Leave enforces.
        uniqueID = 890000
        TextBoxUniqueID.Text = uniqueID.ToString

        ' Same sequence as Menu_Reset_All: full reset first, then init_remaining.
        init_All_New()
        init_remaining()
    End Sub

    '-------------------------------------------------------------------------------
    ' CONSOLE : divisionals, generals, unique ID, screen size
    '-------------------------------------------------------------------------------
    Private Sub NumericDivisionals_ValueChanged(sender As Object, e As EventArgs) Handles NumericPedal.ValueChanged, NumericGreat.ValueChanged, NumericSwell.ValueChanged, NumericPositive.ValueChanged, NumericChoir.ValueChanged
        ' One handler serves all five controls and copies all five values each time, so it does
        ' not matter which one fired.
        manual(Pedal).numberOfDivisionals = CInt(NumericPedal.Value)
        manual(Great).numberOfDivisionals = CInt(NumericGreat.Value)
        manual(Swell).numberOfDivisionals = CInt(NumericSwell.Value)
        manual(Positive).numberOfDivisionals = CInt(NumericPositive.Value)
        manual(choir).numberOfDivisionals = CInt(NumericChoir.Value)
    End Sub

    Private Sub NumericGenerals_ValueChanged(sender As Object, e As EventArgs) Handles NumericGenerals.ValueChanged
        ' Only this handler writes the general count.
        structures.console.nbrOfGenerals = CInt(NumericGenerals.Value)
    End Sub

    Private Sub TextBoxUniqueID_Leave(sender As Object, e As EventArgs) Handles TextBoxUniqueID.Leave
        ' Authorized numbers are 890000 to 899999 (help_AboutOrganUniqueID).
        uniqueID = CInt(Math.Min(Math.Max(Val(TextBoxUniqueID.Text), 890000), 899999))
        ' Writing back shows the user the value that was actually stored.
        TextBoxUniqueID.Text = uniqueID.ToString
    End Sub

    Private Sub CheckBoxLockScreenSize_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxLockScreenSize.CheckedChanged
        If CheckBoxLockScreenSize.Checked Then
            ' A locked size comes from the two NumericUpDowns. Unlocking restores 1016 by 680.
            screenW = CInt(NumericScreenw.Value)
            screenH = CInt(NumericScreenH.Value)
        Else
            screenW = 1016
            screenH = 680
        End If
        ' Knob positions depend on the screen size, so they are recomputed after every change.
        compute_All_XY_Positions()
    End Sub

    '-------------------------------------------------------------------------------
    ' ACTIVE STOP : pipes layout and swell-box model
    '-------------------------------------------------------------------------------
    Private Sub NumericPipesLayout_ValueChanged(sender As Object, e As EventArgs) Handles NumericPipesLayout.ValueChanged
        ' PanelParamStop_Paint sets this control's value, which raises ValueChanged and writes the
        ' same value back for the active stop.
        structures.stopRank(activeManual, activeRank).pipesLayout = CInt(NumericPipesLayout.Value)
    End Sub

    Private Sub NumericSwellBox_ValueChanged(sender As Object, e As EventArgs) Handles NumericSwellBox.ValueChanged
        ' Also raised when PanelParamStop_Paint sets 0 for an unenclosed stop, which stores model
        ' 0 for that stop.
        structures.stopRank(activeManual, activeRank).swellBoxModel = CInt(NumericSwellBox.Value)
    End Sub

    '-------------------------------------------------------------------------------
    ' MENUS : options and parameters
    '-------------------------------------------------------------------------------
    Private Sub menuSoundActivated_Click(sender As Object, e As EventArgs) Handles menuSoundActivated.Click
        menuSoundActivated.Checked = Not menuSoundActivated.Checked
        ' StopsButtons_MouseDown and StopButtons_MouseUp read soundOn to decide whether to play or
        ' stop the preview.
        soundOn = menuSoundActivated.Checked
    End Sub

    Private Sub menuStrongWindFlow_Click(sender As Object, e As EventArgs) Handles menuStrongWindFlow.Click
        menuStrongWindFlow.Checked = Not menuStrongWindFlow.Checked
        ' The wind flow is either 10 or 1; no other value is set here.
        If menuStrongWindFlow.Checked Then maxflow = 10 Else maxflow = 1
    End Sub

    Private Sub MenuYGap_Click(sender As Object, e As EventArgs) Handles MenuYGap10.Click, MenuYGap20.Click, MenuYGap30.Click
        ' The three items act like radio buttons: only the clicked one stays checked.
        MenuYGap10.Checked = (sender Is MenuYGap10)
        MenuYGap20.Checked = (sender Is MenuYGap20)
        MenuYGap30.Checked = (sender Is MenuYGap30)
        If MenuYGap10.Checked Then knob_Y_Gap = 10
        If MenuYGap20.Checked Then knob_Y_Gap = 20
        If MenuYGap30.Checked Then knob_Y_Gap = 30
        ' The vertical gap between knobs changes the layout, so positions are recomputed.
        compute_All_XY_Positions()
    End Sub

    Private Sub MenuCustomImg_Click(sender As Object, e As EventArgs) Handles MenuCustomImg.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images (*.JPG;*.PNG;*.BMP)|*.JPG;*.PNG;*.BMP;*.jpg;*.png;*.bmp"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' As Load_CustomOrgan_Setting: an image that can't be read leaves the background as it was.
            Try
                ' Image.FromFile keeps the file open while the image is in use.
                PictureBoxBkGrnd6.Image = Image.FromFile(OpenFileDialog1.FileName)
            Catch
                image_not_found(OpenFileDialog1.SafeFileName, Path.GetDirectoryName(OpenFileDialog1.FileName))
                Exit Sub
            End Try
            ' These are set only after the image loads. PictureBoxBkGrnd6_Click keeps
            ' customImage.name because it equals Path.GetFileName(customImage.file), so the chosen
            ' picture survives selecting style 6.
            customImage.file = OpenFileDialog1.FileName
            customImage.name = OpenFileDialog1.SafeFileName
            ' Selects background style 6 exactly as a click on that picture would.
            PictureBoxBkGrnd6_Click(Nothing, Nothing)
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' TOOLS AND HELP
    '-------------------------------------------------------------------------------
    Private Sub WhereAreYourPathsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WhereAreYourPathsToolStripMenuItem.Click
        ' Modeless here, unlike the modal call at start-up.
        FormPaths.Show()
    End Sub

    Private Sub RegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegisterToolStripMenuItem.Click
        FormRegister.Show()
    End Sub

    Private Sub CreateIniFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateIniFileToolStripMenuItem.Click
        ' A new pattern numbers its sets from [required01] (Load_Required_Infos) and its ranks from
        ' [RANK_00] (Load_Ranks_Infos_from_PAT_file).
        If Not FormPattern.Visible Then
            ' The counters are reset only when no pattern window is open, so numbering carries on
            ' while FormPattern stays visible.
            iSetCounter = 1
            iRankCounter = 0
        End If
        FormPattern.Show()
    End Sub

    Private Sub AboutFENVEREXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFENVEREXToolStripMenuItem.Click
        ' version was filled at start-up.
        MsgBox(My.Application.Info.Title & vbCrLf & "version " & version & vbCrLf & My.Application.Info.Copyright, , My.Application.Info.Title)
    End Sub

    Private Sub ButtonInfos_Click(sender As Object, e As EventArgs) Handles ButtonInfos.Click
        ' The packages Load_Required_Infos read from the open pattern; empty slots have ID 0.
        infosTxt = "Pattern : " & patternName
        ' Slots are not compacted, so every one of the ten is tested.
        For i As Integer = 0 To 9
            If PackageID(i) <> 0 Then
                ' Format pads the ID to six digits; 1154 is shown as "001154".
                infosTxt &= vbLf & "Package " & Format(PackageID(i), "000000") & " : " & packageName(i) & " - supplier " & SupplierID(i) & " " & SupplierName(i) & " - minimum version " & MinimumVersion(i)
            End If
        Next
        ' infosTxt holds the last report built.
        RTBox.Text = infosTxt
    End Sub

    Private Sub MenuHowToStart_Click(sender As Object, e As EventArgs) Handles MenuHowToStart.Click
        Dim s As Object
        ' The flags are tested one by one, and since exactly one is true after start-up, only one
        ' box appears.
        If French Then
            s = "1. Ouvrez un modèle (pattern) par le menu Fichier."
            s += vbCrLf & "2. Activez les claviers voulus, puis pour chaque clavier choisissez ses jeux d'un clic gauche (clic droit pour les enlever)."
            s += vbCrLf & "3. Réglez les accouplements, les options et les paramètres."
            ' The doubled quotes put literal quote marks around the button name.
            s += vbCrLf & "4. Pressez ""CREATE CUSTOM ORGAN"", puis sauvez l'ODF."
            MsgBox(s, , "COMMENT DEMARRER")
        End If
        If Italian Then
            s = "1. Aprite un modello (pattern) dal menù File."
            s += vbCrLf & "2. Attivate le tastiere volute, poi per ogni tastiera scegliete i registri con un clic sinistro (clic destro per toglierli)."
            s += vbCrLf & "3. Regolate gli accoppiamenti, le opzioni e i parametri."
            s += vbCrLf & "4. Premete ""CREATE CUSTOM ORGAN"", poi salvate l'ODF."
            MsgBox(s, , "COME INIZIARE")
        End If
        If English Then
            s = "1. Open a template (pattern) from the File menu."
            s += vbCrLf & "2. Activate the manuals you want, then for each manual pick its stops with a left click (right click removes one)."
            s += vbCrLf & "3. Set the couplers, the options and the parameters."
            s += vbCrLf & "4. Press ""CREATE CUSTOM ORGAN"", then save the ODF."
            MsgBox(s, , "HOW TO START")
        End If
    End Sub

End Class
