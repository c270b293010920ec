Imports System.Reflection
Imports System.Xml

Public Class OdfTests
    ''' <summary>
    ''' Expected start of the ODF window text when a build is refused; AssertNotice compares it with
    ''' StartsWith, so only this prefix has to match.
    ''' </summary>
    Private Const Notice As String = "SORRY BUT WITH THIS UNREGISTRED VERSION"

    ''' <summary>The ODF window as it is after the last build (CREATE_ODF_ disposes the previous one).</summary>
    Private Shared Function Odf() As FormODF
        ' Tests call this again after each build instead of keeping the form, because a reference
        ' held across a build could be the disposed window.
        Return Pelbetra.My.MyProject.Forms.FormODF
    End Function

    ''' <summary>
    ''' OnClick is protected on Control, so it is found by reflection and invoked to raise Click on
    ''' controls such as a PictureBox that have no PerformClick.
    ''' </summary>
    Private Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Removes every CR, splits on LF and drops empty lines, so CR LF, LF and blank lines make no
    ''' difference: a, CR LF, CR LF, b gives just a and b.
    ''' </summary>
    Private Shared Function Lines(text As String) As String()
        Return text.Replace(vbCr, "").Split(CChar(vbLf)).Where(Function(l) l <> "").ToArray()
    End Function

    Private Shared Function Values(doc As XmlDocument, xpath As String) As List(Of String)
        Return doc.SelectNodes(xpath).Cast(Of XmlNode)().Select(Function(n) n.InnerText.Trim()).ToList()
    End Function

    ''' <summary>Styles named on controls (not the definitions), each with its number of definitions.</summary>
    Private Shared Function StyleUses(doc As XmlDocument, suffix As String, list As String) As Dictionary(Of String, Integer)
        ' Ids under definition entries only: each ObjectList with this ObjectType holds children
        ' named after the list, and their suffix child carries the id.
        Dim defined = Values(doc, "//ObjectList[@ObjectType='" & list & "']/" & list & "/" & suffix)
        ' Every element whose name ends with the suffix counts as a use unless its parent is a
        ' definition entry; each distinct non-empty id maps to its number of definitions, so a
        ' used id defined once gives 1 and one never defined gives 0.
        Return doc.SelectNodes("//*").Cast(Of XmlNode)() _
            .Where(Function(n) n.Name.EndsWith(suffix) AndAlso n.ParentNode.Name <> list AndAlso n.InnerText.Trim() <> "") _
            .Select(Function(n) n.InnerText.Trim()).Distinct() _
            .ToDictionary(Function(id) id, Function(id) defined.Where(Function(d) d = id).Count())
    End Function

    <Fact>
    Public Sub EveryStyleNamedOnAControlIsDefinedOnceInAWellFormedOdf()
        Dim f = WithPattern(Function(m) m.MenuOpenDefaultTemplate)
        ' Finally sets the generals count back to 0 even when an assertion fails.
        Try
            f.CheckBox_Add_Pedal.Checked = True
            f.CheckBox_Add_Swell.Checked = True
            f.CheckBox_Add_Positive.Checked = True
            f.CheckBox_Add_Choir.Checked = True
            For Each n In {f.NumericPedal, f.NumericGreat, f.NumericSwell, f.NumericPositive, f.NumericChoir}
                n.Value = 2
            Next
            f.NumericGenerals.Value = 3
            For Each c In {f.CheckBoxCoupler01, f.CheckBoxCoupler08, f.CheckBoxCoupler17, f.CheckBoxCoupler28}
                c.Checked = True
            Next
            ' One stop on the current manual, then one on each other manual with rank m + 2, so
            ' pedal, swell, positive and choir get ranks 2 to 5.
            ClickStop(f, 1)
            Dim manuals = {f.RadioButtonPedal, f.RadioButtonSwell, f.RadioButtonPositive, f.RadioButtonChoir}
            For m = 0 To 3
                manuals(m).Checked = True
                ClickStop(f, m + 2)
            Next
            ' Enclosure and tremulant are turned on for whole manuals, yet each build must give
            ' exactly one enclosure and one tremulant element.
            f.menuAllPositiveEnclosed.PerformClick()
            f.menuAllSwellWithTremulant.PerformClick()

            ' Three rounds of label, general and divisional styles; the third repeats the first
            ' round's general and divisional style with another label, so a rebuild after changing
            ' styles back must still define each style once.
            For Each styles In {({f.PictureBoxLabel01, f.RadioButtonGenButtonID24, f.RadioButtonDivRect}),
                                ({f.PictureBoxLabel03, f.RadioButtonGenToePISTON, f.RadioButtonDivRoundID28}),
                                ({f.PictureBoxLabel, f.RadioButtonGenButtonID24, f.RadioButtonDivRect})}
                ClickOn(styles(0))
                DirectCast(styles(1), RadioButton).Checked = True
                DirectCast(styles(2), RadioButton).Checked = True
                f.Button_create_ODF.PerformClick()

                Dim doc As New XmlDocument
                ' LoadXml throws on text that is not well-formed XML, which fails the test if
                ' escaping or nesting is broken.
                doc.LoadXml(Odf().RTB.Text)
                Dim controls = StyleUses(doc, "ControlStyleID", "customdisplaycontrolstyle")
                Dim keyboards = StyleUses(doc, "KeyboardStyleID", "customdisplaykeyboardstyle")
                ' A value of 0 means a style named on a control with no definition; above 1 means
                ' a duplicate definition.
                For Each use In controls.Concat(keyboards)
                    Assert.True(use.Value = 1, $"style {use.Key} defined {use.Value} times")
                Next
                For Each id In {structures.labelstyle, structures.console.generalStyle, structures.divisionalStyle, 2, 3}
                    Assert.True(controls.ContainsKey(CStr(id)), $"style {id} not on a control")
                Next
                ' Keyboards may name exactly styles 1 and 2, compared in string order.
                Assert.Equal({"1", "2"}, keyboards.Keys.OrderBy(Function(k) k))
                Assert.Equal(1, doc.SelectNodes("//enclosure").Count)
                Assert.Equal(1, doc.SelectNodes("//tremulant").Count)
            Next
        Finally
            f.NumericGenerals.Value = 0
        End Try
    End Sub

    <Fact>
    Public Sub CreateCustomOrganFromAShippedPatternShowsTheOdfAndEnablesEditAndSave()
        Dim f = WithPattern(Function(m) m.MenuOpenFenverexExtendedTemplate)
        ' Kept and put back right after the build, so only this build sees the special name.
        Dim name = f.TextBoxOrganName.Text
        ' The characters <, > and & must be escaped when written; getting the plain name back
        ' after LoadXml shows they were.
        f.TextBoxOrganName.Text = "Orgue <Saint-Jean> & Cie"
        ClickStop(f, 1)
        f.TextBoxDisplayedName.Text = "Flûte & Cor"
        f.Button_create_ODF.PerformClick()
        f.TextBoxOrganName.Text = name

        Dim text = Odf().RTB.Text
        Assert.StartsWith("<?xml", text)
        Assert.EndsWith("</Hauptwerk>", text)
        Assert.Contains("<InstallationPackageID>1154</InstallationPackageID>", text)
        Assert.Contains("<InstallationPackageID>10</InstallationPackageID>", text)
        Assert.Equal(text, f.ODF_Buffer)
        ' A build from a shipped pattern enables edit and save on both forms, unlike the refused
        ' build checked by AssertNotice.
        Assert.True(f.Button_Edit_ODF.Enabled)
        Assert.True(f.Button_Save_ODF.Enabled)
        Assert.True(Odf().Button_Save_ODF.Enabled)
        Dim doc As New XmlDocument
        doc.LoadXml(text)
        Assert.Equal({"Orgue <Saint-Jean> & Cie"}, Values(doc, "//_general/ShortName"))
        Assert.Equal({"Flûte & Cor"}, Values(doc, "//stop/DisplayName"))

        ' Great off: it is still written, and the progress bar has room for it.
        f.CheckBox_Add_Great.Checked = False
        f.Button_create_ODF.PerformClick()
        Assert.EndsWith("</Hauptwerk>", Odf().RTB.Text)
    End Sub

    <Fact>
    Public Sub UnregisteredPersonalPatternGivesTheNoticeAndNoSaveEvenAfterResetAndACodReload()
        Dim dir = Path.Combine(Path.GetTempPath(), "pelbetra-odf-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim own = Path.Combine(dir, "own.pat")
        Dim cod = Path.Combine(dir, "own.COD")
        ' A shipped pattern copied under another name is opened as a personal template, which
        ' gives the unregistered notice.
        File.Copy(Path.Combine(Application.StartupPath, "pat files", "fenverex.pat"), own)
        Dim f = Main()

        Answer(FileName(own))
        f.MenuOpenPersonalTemplate.PerformClick()
        ClickStop(f, 1)
        f.Button_create_ODF.PerformClick()
        AssertNotice(f)

        ' Saving to a .COD, resetting and loading it back must not lift the refusal.
        Answer(FileName(cod))
        f.Menu_Save_Custom_Organ_Settings.PerformClick()
        f.MenuResetAll.PerformClick()
        Answer(FileName(cod))
        f.Menu_Load_Custom_Organ_Setting.PerformClick()
        f.Button_create_ODF.PerformClick()
        AssertNotice(f)
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' A refused build shows the notice, leaves the buffer empty and disables save on both forms.
    ''' </summary>
    Private Shared Sub AssertNotice(f As FormMain)
        Assert.StartsWith(Notice, Odf().RTB.Text)
        Assert.Equal("", f.ODF_Buffer)
        Assert.False(f.Button_Save_ODF.Enabled)
        Assert.False(Odf().Button_Save_ODF.Enabled)
    End Sub

    <Fact>
    Public Sub SearchSelectsTheTagThenNextMovesOnAndUndoRestoresTheBuiltText()
        Dim f = WithPattern(Function(m) m.MenuOpenDefaultTemplate)
        ' Two stops give at least two stop elements, so NEXT has a second match to move to.
        ClickStop(f, 1)
        ClickStop(f, 2)
        f.Button_create_ODF.PerformClick()
        f.Button_Edit_ODF.PerformClick()
        Dim w = Odf()
        Try
            Dim text = w.RTB.Text
            Dim first = text.IndexOf("<stop>")

            w.RadioFindStop.Checked = True
            w.ButtonFind.PerformClick()
            Assert.Equal(first, w.RTB.SelectionStart)
            Assert.Equal("NEXT", w.ButtonFind.Text)
            w.ButtonFind.PerformClick()
            Assert.Equal(text.IndexOf("<stop>", first + 1), w.RTB.SelectionStart)

            ' Changing the search kind starts again from the top, and after the general search the
            ' button reads SEARCH again.
            w.RadioFindGeneral.Checked = True
            w.ButtonFind.PerformClick()
            Assert.Equal(text.IndexOf("<_general>"), w.RTB.SelectionStart)
            Assert.Equal("SEARCH", w.ButtonFind.Text)

            w.RadioFindRequired.Checked = True
            w.ButtonFind.PerformClick()
            Assert.Equal(text.IndexOf("<requiredinstallationpackage>"), w.RTB.SelectionStart)

            w.RTB.Text = "edited"
            w.ButtonUndo.PerformClick()
            Assert.Equal(text, w.RTB.Text)
        Finally
            w.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub SaveWritesNameAndIdFileInCustomFolderAndKeepsThePreviousAsBack()
        Dim f = WithPattern(Function(m) m.MenuOpenDefaultTemplate)
        Dim name = f.TextBoxOrganName.Text
        f.TextBoxOrganName.Text = " OdfSave "
        Try
            ClickStop(f, 1)
            f.Button_create_ODF.PerformClick()
            ' The name is saved trimmed: " OdfSave " becomes OdfSave, followed by the unique ID in
            ' parentheses.
            Dim saved = Path.Combine(CustomFolder, "OdfSave-(" & f.uniqueID & ").CustomOrgan_Hauptwerk_xml")
            File.Delete(saved)
            File.Delete(saved & "_back")
            Dim built = Odf().RTB.Text

            Answer()
            f.Button_Save_ODF.PerformClick()
            Assert.Equal(CustomFolder, f.ODF_Path)
            ' Compared line by line so line endings on disk don't matter; Load below throws if the
            ' file is not well-formed.
            Assert.Equal(Lines(built), Lines(File.ReadAllText(saved)))
            Call New XmlDocument().Load(saved)
            Assert.False(File.Exists(saved & "_back"))
            ' The saved folder is gone: the folder dialog asks, and cancelling it saves nothing.
            Dim gone = Path.Combine(CustomFolder, "gone")
            f.ODF_Path = gone
            Answer()
            f.Button_Save_ODF.PerformClick()
            Dim kept = f.ODF_Path
            ' The path is put back before the assertion so a failure does not leave later saves
            ' pointing at the missing folder.
            f.ODF_Path = CustomFolder
            Assert.Equal(gone, kept)

            f.Button_Edit_ODF.PerformClick()
            Dim w = Odf()
            w.RTB.Text = built.Replace("<SampleRateCode>2<", "<SampleRateCode>1<")
            Answer()
            w.Button_Save_ODF.PerformClick()
            ' Saving again renames the previous file with _back appended, writes the edited text
            ' and copies it into ODF_Buffer.
            Assert.Equal(Lines(built), Lines(File.ReadAllText(saved & "_back")))
            Assert.Equal(Lines(w.RTB.Text), Lines(File.ReadAllText(saved)))
            Assert.Equal(w.RTB.Text, f.ODF_Buffer)
            Assert.Contains(Messages, Function(m) m.Contains("has been renamed") And m.Contains(saved & "_back"))
        Finally
            f.TextBoxOrganName.Text = name
            Odf().Hide()
        End Try
    End Sub
End Class
