Imports System.Reflection

Public Class SettingsTests
    ''' <summary>
    ''' Parent folder of CustomFolder, used for the .COD and licence files the tests write.
    ''' </summary>
    Private Shared ReadOnly TempDir As String = Path.GetDirectoryName(CustomFolder)

    Private Shared Sub Raise(c As Control, onEvent As String)
        ' Finds the protected On handler that takes EventArgs on the control's own type and
        ' invokes it, for events such as Scroll that setting a property does not raise.
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function StAnne() As FormMain
        Return WithPattern(Function(x) x.MenuOpenStAnneMoseleyTemplate)
    End Function

    ''' <summary>Checked stops as manual * 100 + rank.</summary>
    Private Shared Function CheckedStops() As List(Of Integer)
        ' Manual 2, rank 6 gives 206; decoding with \ 100 and Mod 100 works while rank indexes
        ' stay below 100.
        Return (From m In Enumerable.Range(0, 5) From r In Enumerable.Range(0, structures.nbr_Of_Ranks)
                Where structures.stopRank(m, r).boxChecked Select m * 100 + r).ToList()
    End Function

    Private Shared Function CheckedCouplers(f As FormMain) As List(Of Integer)
        ' Couplers 1 to 38 are found by name anywhere under the form; Single throws if one is
        ' missing or duplicated.
        Return Enumerable.Range(1, 38).Where(Function(n) DirectCast(f.Controls.Find("CheckBoxCoupler" & n.ToString("00"), True).Single(), CheckBox).Checked).ToList()
    End Function

    <Fact>
    Public Sub CodSavedThenLoadedAfterResetAsksForItsPatternThenGivesTheSameOrganBack()
        Dim f = StAnne()
        Dim cod = Path.Combine(TempDir, "organ.COD")
        ' Pedal gets rank 0, Great ranks 1 and 4, Swell ranks 2 and 6, so the codes are 0, 101,
        ' 104, 202 and 206.
        f.CheckBox_Add_Pedal.Checked = True
        f.CheckBox_Add_Swell.Checked = True
        f.NumericGreat.Value = 4
        f.NumericSwell.Value = 3
        f.RadioButtonPedal.Checked = True
        ClickStop(f, 0)
        f.RadioButtonGreat.Checked = True
        ClickStop(f, 1)
        ClickStop(f, 4)
        f.RadioButtonSwell.Checked = True
        ClickStop(f, 2)
        ClickStop(f, 6)
        ' These settings come after the last stop click and end up on stop 206, which is saved(4)
        ' below.
        f.TextBoxOrganName.Text = "Orgue Sainte-Cécile"
        f.TextBoxDisplayedName.Text = "Flûte harmonique"
        f.NumericTruncation.Value = 2
        f.TrackBarReverb.Value = 800
        ' Setting Value alone doesn't raise Scroll, so the handler is invoked through Raise.
        Raise(f.TrackBarReverb, "OnScroll")
        f.TrackBarVolume36.Value = -5
        Raise(f.TrackBarVolume36, "OnScroll")
        f.RadioButtonTranspo5.Checked = True
        f.CheckBoxIsEnclosed.Checked = True
        f.NumericSwellBox.Value = 2
        f.RadioButtonTremTrumpet8.Checked = True
        f.TrackBarTremulantDepth.Value = 7
        Raise(f.TrackBarTremulantDepth, "OnScroll")
        For Each box In {f.CheckBoxCoupler16, f.CheckBoxCoupler34, f.CheckBoxCoupler35, f.CheckBoxCoupler36, f.CheckBoxCoupler38}
            box.Checked = True
        Next
        f.WoodLargeMenuItem.PerformClick()
        Raise(f.PictureBoxBkGrnd3, "OnClick")
        Dim stops = CheckedStops()
        ' Snapshot of each checked stop's settings before saving, compared after the reload.
        Dim saved = stops.Select(Function(s) structures.stopRank(s \ 100, s Mod 100)).ToList()
        Dim depth = f.stopTremulantAmp(2, 6)
        f.Button_create_ODF.PerformClick()
        Answer(FileName(cod))
        f.Menu_Save_Custom_Organ_Settings.PerformClick()
        f.MenuResetAll.PerformClick()
        ' Reset all leaves no pattern open: the .COD asks for its own first.
        Assert.Equal("", f.TextBoxPatternName.Text)
        Answer(FileName(cod))
        f.Menu_Load_Custom_Organ_Setting.PerformClick()
        ' With no pattern open, loading gives one message ending in the required pattern name in
        ' upper case and checks no stop.
        Assert.EndsWith("STE-ANNE.PAT", Assert.Single(Messages))
        Assert.Empty(CheckedStops())
        ' Opening the required template first makes the same load succeed.
        StAnne()
        Answer(FileName(cod))
        f.Menu_Load_Custom_Organ_Setting.PerformClick()

        Assert.Equal({0, 101, 104, 202, 206}, stops)
        Assert.Equal(stops, CheckedStops())
        Assert.Equal(saved, stops.Select(Function(s) structures.stopRank(s \ 100, s Mod 100)))
        Dim t = saved(4)
        ' All stop fields in one tuple, so one assertion reports every difference; the S suffix
        ' makes Short literals.
        Assert.Equal(("Flûte harmonique", -5, 700, 3, 2, 3S, 3S, 2S, 800), (t.displayedName, t.volume36, t.transpo, t.enclosure, t.swellBoxModel, t.tremulantModel, t.tremulantID, t.truncationMode, t.reverbTail))
        Assert.Equal("Orgue Sainte-Cécile", f.TextBoxOrganName.Text)
        Assert.Equal(7, depth)
        Assert.Equal(depth, f.stopTremulantAmp(2, 6))
        ' Five stops in all: one pedal, two great, two swell.
        Assert.Equal("5", f.TextBoxNbTotalStops.Text)
        Assert.Equal({16, 34, 35, 36, 38}, CheckedCouplers(f))
        Assert.Equal({True, True, True, False, False}, structures.manual.Take(5).Select(Function(m) m.is_Actived))
        Assert.True(f.CheckBox_Add_Swell.Checked)
        Assert.Equal({4D, 3D}, {f.NumericGreat.Value, f.NumericSwell.Value})
        Assert.Equal(3, structures.manual(2).numberOfDivisionals)
        Assert.Equal(3, structures.knobSelectedStyle)
        Assert.True(f.WoodLargeMenuItem.Checked)
        Assert.Equal(3, f.bkGroundStyle)
        Assert.StartsWith("PLEASE, CHECK YOUR ORGAN", Pelbetra.My.MyProject.Forms.FormODF.RTB.Text)

        ' A second file for the same pattern, with no coupler on, leaves none checked.
        Dim bare = Path.Combine(TempDir, "bare.COD")
        ' This file names only c16=N, yet loading it clears the five couplers checked by the
        ' previous load.
        File.WriteAllText(bare, String.Join(vbLf, "[PATTERN]", "RequiredPattern=STE-ANNE.pat", "[COUPLERS]", "c16=N", ""))
        Answer(FileName(bare))
        f.Menu_Load_Custom_Organ_Setting.PerformClick()
        Assert.Empty(CheckedCouplers(f))
    End Sub

    <Fact>
    Public Sub CodForAnotherPatternGivesTheAlertAndANewOrgan()
        Dim f = StAnne()
        ClickStop(f, 1)
        Dim cod = Path.Combine(TempDir, "other.COD")
        File.WriteAllText(cod, String.Join(vbLf, "[CONSOLE]", "name=Other", "[PATTERN]", "RequiredPattern=FENVEREX 2013.pat",
                                           "[STOP_102]", "checked=Y", "[COUPLERS]", "c35=Y", ""))
        Answer(FileName(cod))
        f.Menu_Load_Custom_Organ_Setting.PerformClick()

        Dim alert = Assert.Single(Messages)
        Assert.StartsWith("ALERT !", alert)
        Assert.EndsWith("FENVEREX 2013.PAT", alert)
        ' Nothing from a .COD for another pattern is applied, and the stop clicked before is
        ' cleared too, leaving an empty organ.
        Assert.Empty(CheckedStops())
        Assert.Equal("0", f.TextBoxNbTotalStops.Text)
        Assert.Empty(CheckedCouplers(f))
    End Sub

    <Fact>
    Public Sub RegisterWritesTheLicenceFileOnValidateButTheProgramStaysUnregistered()
        Dim f = Main()
        Dim savedLicenseFile = structures.licenseFile
        Dim licence = Path.Combine(TempDir, "license.txt")
        Dim reg As FormRegister = Nothing
        ' The licence path points at a temp file and is restored in Finally, so the usual licence
        ' file is not written.
        structures.licenseFile = licence
        Try
            f.RegisterToolStripMenuItem.PerformClick()
            reg = Pelbetra.My.MyProject.Forms.FormRegister
            Assert.True(reg.Visible)
            Assert.StartsWith("YOU ARE USING AN UNREGISTRED VERSION", reg.Label1.Text)
            reg.ButtonRegister.PerformClick()
            ' The first press only shows the registration text; by the time login and password are
            ' set the button reads VALIDATE.
            Assert.StartsWith("You can register only with PAYPAL", reg.Label1.Text)
            reg.TBoxLogin.Text = "organist"
            reg.TBoxPW.Text = "12345678901x"
            Assert.Equal("VALIDATE", reg.ButtonRegister.Text)
            Answer()
            reg.ButtonRegister.PerformClick()

            ' The login is stored upper-cased and the password cut to 11 characters: 12345678901x
            ' becomes 12345678901.
            Assert.Equal({"ORGANIST", "12345678901"}, File.ReadAllLines(licence))
            Assert.Equal({"PLEASE CLOSE AND RESTART FENVEREX"}, Messages)
            ' Writing the file does not register the running program.
            Assert.False(CBool(structures.registred))
        Finally
            structures.licenseFile = savedLicenseFile
            If reg IsNot Nothing AndAlso Not reg.IsDisposed Then reg.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub HelpItemsEachShowTheirOwnBoxAndAboutGivesTitleVersionCopyright()
        Dim f = Main()
        Dim texts As New List(Of String)
        ' Only leaf items are clicked; each must show exactly one message, and the nine texts must
        ' all differ.
        For Each item In f.MenuHelp.DropDownItems.OfType(Of ToolStripMenuItem)().Where(Function(i) Not i.HasDropDownItems)
            Answer()
            item.PerformClick()
            texts.Add(Assert.Single(Messages))
        Next

        Assert.Equal(9, texts.Distinct().Count())
        Assert.StartsWith("1. Open a template", texts.First())
        Dim about = texts.Last().Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal({"Pelbetra", "version " & GetType(FormMain).Assembly.GetName().Version.ToString(), "Copyright © Pelbetra developers"}, about)
    End Sub

    <Fact>
    Public Sub InfosListsTheOpenPatternAndEachRequiredPackage()
        Dim f = WithPattern(Function(x) x.MenuOpenFenverexExtendedTemplate)
        f.ButtonInfos.PerformClick()

        ' One line for the pattern, then one per required package with its ID padded to six
        ' digits, 10 shown as 000010.
        Assert.Equal({"Pattern : FENVEREX_Extended.pat",
                      "Package 001154 : Demo Pipe Organ - supplier 1154 Pelbetra stand-in samples - minimum version 1.0",
                      "Package 000010 : Demo Parish Organ - supplier 10 Pelbetra stand-in samples - minimum version 1.0"},
                     f.RTBox.Lines)
        ' infosTxt holds the same lines joined with LF.
        Assert.Equal(String.Join(vbLf, f.RTBox.Lines), f.infosTxt)
    End Sub

    <Fact>
    Public Sub ResetAllLeavesNoStopNoCouplerAndOnlyGreat()
        Dim f = StAnne()
        f.CheckBox_Add_Swell.Checked = True
        ClickStop(f, 1)
        f.RadioButtonSwell.Checked = True
        ClickStop(f, 2)
        f.CheckBoxCoupler16.Checked = True
        f.MenuResetAll.PerformClick()

        Assert.Empty(CheckedStops())
        Assert.Equal(0, f.totalStopsCount)
        Assert.Equal("0", f.TextBoxNbTotalStops.Text)
        ' Only Great, index 1, stays active after a reset.
        Assert.Equal({False, True, False, False, False}, structures.manual.Take(5).Select(Function(m) m.is_Actived))
        Assert.False(f.CheckBox_Add_Swell.Checked)
        Assert.Empty(CheckedCouplers(f))
    End Sub

    ''' <summary>Writes the language file (Nothing: none), starts a new main window, returns the unique-ID help text.</summary>
    Private Shared Function StartWithLanguage(f As FormMain, language As String) As String
        Dim languageFile = Path.Combine(DataFolder, "language.txt")
        ' No file at all falls back to English.
        If language Is Nothing Then File.Delete(languageFile) Else File.WriteAllText(languageFile, language & vbLf)
        ' The language is read by a newly shown main form; the flags checked afterwards are
        ' shared, so the next message from f already follows them.
        Using other As New FormMain
            other.Show()
        End Using
        Answer()
        f.menuAboutUniqueID.PerformClick()
        Return Assert.Single(Messages)
    End Function

    <Fact>
    Public Sub LanguageFileAtTheStartChoosesFrenchItalianOrEnglish()
        Dim f = Main()
        Dim languageFile = Path.Combine(DataFolder, "language.txt")
        ' The original contents are restored in Finally along with the English flags, and the
        ' default template is reopened.
        Dim shipped = File.ReadAllText(languageFile)
        Try
            Assert.StartsWith("Par défaut", StartWithLanguage(f, "FR"))
            Assert.Equal({True, False, False}, {structures.French, structures.Italian, structures.English})
            Assert.StartsWith("Per impostazione base", StartWithLanguage(f, "IT"))
            Assert.Equal({False, True, False}, {structures.French, structures.Italian, structures.English})
            Assert.StartsWith("By default", StartWithLanguage(f, Nothing))
            Assert.Equal({False, False, True}, {structures.French, structures.Italian, structures.English})
        Finally
            File.WriteAllText(languageFile, shipped)
            structures.French = False
            structures.Italian = False
            structures.English = True
            f.MenuOpenDefaultTemplate.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub PathsMenuTurnsAWronglyNamedPackageFolderRedAndKeepsTheSavedPath()
        Dim f = Main()
        Dim paths = Pelbetra.My.MyProject.Forms.FormPaths
        Dim packageFile = Path.Combine(DataFolder, "package_path.txt")
        Dim before = File.ReadAllText(packageFile)
        f.WhereAreYourPathsToolStripMenuItem.PerformClick()
        Assert.True(paths.Visible)
        ' The parent of Packages has the wrong folder name: the label turns red, package_path.txt
        ' keeps its old contents and the close button is disabled.
        Answer(Folder(paths.FolderBrowser1, Path.GetDirectoryName(Packages)))
        paths.ButtonSearch_Package.PerformClick()

        Assert.Equal(Color.Red, paths.Label_Package.BackColor)
        Assert.Equal(before, File.ReadAllText(packageFile))
        Assert.Equal(Color.IndianRed, paths.Button_closeFormPaths.BackColor)
        Assert.False(paths.Button_closeFormPaths.Enabled)

        ' The right folder turns the label and close button green and enables closing.
        Answer(Folder(paths.FolderBrowser1, Packages))
        paths.ButtonSearch_Package.PerformClick()
        Assert.Equal(Color.LightGreen, paths.Label_Package.BackColor)
        Assert.Equal(Color.LightGreen, paths.Button_closeFormPaths.BackColor)
        Assert.True(paths.Button_closeFormPaths.Enabled)
        paths.Button_closeFormPaths.PerformClick()
        Assert.False(paths.Visible)
    End Sub

    ''' <summary>Help > paths, another CustomOrganDefinitions folder, close.</summary>
    Private Shared Sub ChooseCustomFolder(f As FormMain, dir As String)
        f.WhereAreYourPathsToolStripMenuItem.PerformClick()
        Dim paths = Pelbetra.My.MyProject.Forms.FormPaths
        Answer(Folder(paths.FolderBrowser1, dir))
        paths.ButtonSearch_Custom.PerformClick()
        paths.Button_closeFormPaths.PerformClick()
    End Sub

    <Fact>
    Public Sub CustomFolderChosenInPathsIsWhereSaveOdfWrites()
        Dim f = StAnne()
        Dim other = Path.Combine(TempDir, "other", "CustomOrganDefinitions")
        Directory.CreateDirectory(other)
        Try
            ChooseCustomFolder(f, other)
            ClickStop(f, 1)
            f.Button_create_ODF.PerformClick()
            Answer()
            f.Button_Save_ODF.PerformClick()
            ' Exactly one file in the chosen folder shows the save went there.
            Assert.Single(Directory.GetFiles(other))
        Finally
            ' Restored in Finally so later saves go to the usual custom folder.
            ChooseCustomFolder(f, CustomFolder)
        End Try
    End Sub
End Class
