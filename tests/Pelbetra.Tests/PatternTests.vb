''' <summary>
''' Loads shipped and personal pattern files through the main window's template menus and checks the
''' packages, ranks, rank label boxes and per-rank fields they fill in. OpenPersonal starts from the
''' default template, writes the given pattern text into a per-process temp folder and, when the
''' personal-template dialog opens, first records the text of every ListView item in it into listed,
''' then hands the window on so the dialog gets the file. Box finds the label of a rank by its
''' one-based two-digit name, so tests can see which boxes were filled. The last test builds a
''' pattern in the pattern window and feeds its text back through OpenPersonal.
''' </summary>
Public Class PatternTests
    Private Shared ReadOnly TempFolder As String = Path.Combine(Path.GetTempPath(), "pelbetra-patterns-" & Process.GetCurrentProcess().Id)

    Private Shared Function Box(f As FormMain, rankIndex As Integer) As Label
        ' Rank 0 maps to cb01 and rank 14 to cb15; the lookup by key returns Nothing when no such
        ' label exists.
        Return f.PanelRank.Controls("cb" & Format(rankIndex + 1, "00"))
    End Function

    ''' <summary>What the personal template dialog listed in the folder it opened in.</summary>
    Private Shared listed As New List(Of String)

    Private Shared Function OpenPersonal(name As String, text As String) As FormMain
        Dim f = WithPattern(Function(m) m.MenuOpenDefaultTemplate)
        Directory.CreateDirectory(TempFolder)
        Dim pat = Path.Combine(TempFolder, name)
        File.WriteAllText(pat, text)
        listed.Clear()
        ' The callback gets the dialog window, reads its list views first, then passes the same
        ' window to FileName(pat) so the dialog still gets the pattern path.
        Answer(Sub(w)
                   For Each view In Descendants(w).OfType(Of ListView)()
                       listed.AddRange(view.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                   Next
                   FileName(pat)(w)
               End Sub)
        f.MenuOpenPersonalTemplate.PerformClick()
        Return f
    End Function

    Private Shared Function Descendants(c As Control) As IEnumerable(Of Control)
        ' Depth first, each control before its own children; the recursion ends at controls with
        ' no children.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    <Fact>
    Public Sub EachShippedTemplateLoadsItsPackagesAndRanksNamesTheBoxesAndEnablesTheMenus()
        Dim f = Main()
        Dim templates = {
            (Item:=f.MenuOpenDefaultTemplate, Ids:={1154L}, Ranks:=9, Last:="Carillon"),
            (Item:=f.MenuOpenFenverexExtendedTemplate, Ids:={1154L, 10L}, Ranks:=15, Last:="Open Diapason 8"),
            (Item:=f.MenuOpenStAnneMoseleyTemplate, Ids:={10L}, Ranks:=8, Last:="Chimes")}
        For Each t In templates
            ' Disabled first, so the checks below prove that opening a template enables them.
            f.Menu_Options.Enabled = False
            f.Menu_Parameters.Enabled = False
            f.Menu_Tools.Enabled = False
            t.Item.PerformClick()

            Assert.Equal(t.Ids.Length, f.requiredCount)
            ' Only the first requiredCount entries are compared, as Long values.
            Assert.Equal(t.Ids, f.PackageID.Take(t.Ids.Length))
            Assert.Equal(t.Ranks, f.nbrRankInTheSet)
            Assert.Equal(t.Last, structures.Rank(t.Ranks - 1).rankName)
            For r = 0 To t.Ranks - 1
                Assert.Equal(structures.Rank(r).rankName, Box(f, r).Text)
                Assert.True(Box(f, r).Enabled)
            Next
            ' The box just past the last rank stays empty and disabled; with 9 ranks that is cb10.
            Assert.Equal("", Box(f, t.Ranks).Text)
            Assert.False(Box(f, t.Ranks).Enabled)
            Assert.True(f.Menu_Options.Enabled)
            Assert.True(f.Menu_Parameters.Enabled)
            Assert.True(f.Menu_Tools.Enabled)
        Next
    End Sub

    <Fact>
    Public Sub PersonalPatternWithAGapAndSectionsOutOfOrderLoadsEveryRankRule()
        Dim f = OpenPersonal("gap.pat",
            "[required01]" & vbLf & "PackageID=1154" & vbLf & vbLf &
            "[RANK_03]" & vbLf & "sampleSet=1154" & vbLf & "sampleFolder=Carillon" & vbLf & "rankNumber=4" & vbLf &
            "rankName=Bells" & vbLf & "releaseFolder=Carillon/release" & vbLf & "shortReleaseFolder=Carillon/short" & vbLf &
            "shortDuration=120" & vbLf & "isPercussive=Y" & vbLf &
            "pitch36=7" & vbLf & "pitch96=-5" & vbLf & "volume36=-2" & vbLf & "volume96=3" & vbLf & vbLf &
            "[RANK_00]" & vbLf & "sampleSet=1154" & vbLf & "sampleFolder=Flute8" & vbLf & "rankNumber=1" & vbLf &
            "rankName=Flute" & vbLf & "mediumReleaseFolder=Flute8/medium" & vbLf & "mediumDuration=300" & vbLf)

        ' The count follows the highest section index: RANK_03 gives 4, not the two sections
        ' present.
        Assert.Equal(4, f.nbrRankInTheSet)
        Assert.Equal({"Flute", "", "", "Bells"}, {Box(f, 0).Text, Box(f, 1).Text, Box(f, 2).Text, Box(f, 3).Text})
        Assert.False(Box(f, 1).Enabled Or Box(f, 2).Enabled)
        Assert.Equal("", structures.Rank(1).rankName)

        With structures.Rank(3)
            Assert.Equal("Carillon", .rankFolder)
            ' Each release flag is Y when its folder key is given: rank 3 has the normal and short
            ' folders, rank 0 only the medium one.
            Assert.Equal({"Y", "N", "Y"}, {.withSeparateNormalRelease, .withSeparateMediumRelease, .withSeparateShortRelease})
            Assert.Equal("120", .shortDuration)
            Assert.True(.isPercussive)
        End With
        With structures.Rank(0)
            Assert.Equal({"N", "Y", "N"}, {.withSeparateNormalRelease, .withSeparateMediumRelease, .withSeparateShortRelease})
            Assert.Equal("Flute8/medium", .mediumReleaseFolder)
            Assert.False(.isPercussive)
        End With

        ' Pitch and volume values of a rank are copied to that rank's stop on every manual, with
        ' the rank name as display name; rank 0 has none and keeps zeros.
        For m = 0 To structures.nbr_of_manuals - 1
            With structures.stopRank(m, 3)
                Assert.Equal({7, -5, -2, 3}, {.pitch36, .pitch96, .volume36, .volume96})
                Assert.Equal("Bells", .displayedName)
            End With
            Assert.Equal({0, 0, 0, 0}, {structures.stopRank(m, 0).pitch36, structures.stopRank(m, 0).pitch96,
                                        structures.stopRank(m, 0).volume36, structures.stopRank(m, 0).volume96})
        Next

        ' A personal pattern leaves the program unregistered and custom ODFs not allowed.
        Assert.False(CBool(structures.registred))
        Assert.False(structures.allowCustomSamplesetODF)
        ' The dialog listed a shipped pattern, so it opened in the shipped pattern folder rather
        ' than the temp one.
        Assert.Contains("fenverex.pat", listed)
    End Sub

    <Fact>
    Public Sub NonNumericPackageIdGivesTheRequiredSectionMessage()
        OpenPersonal("broken.pat", "[required01]" & vbLf & "PackageID=abc" & vbLf & "name=Broken" & vbLf & vbLf &
                     "[RANK_00]" & vbLf & "sampleSet=1154" & vbLf & "sampleFolder=Flute8" & vbLf & "rankName=Flute" & vbLf)

        Assert.Contains("There is an error in the section [Required] of your Pat file", Messages)
    End Sub

    <Fact>
    Public Sub PatternCreatedInThePatternWindowIsReadBackByTheLoader()
        Dim f = WithPattern(Function(m) m.MenuOpenDefaultTemplate)
        ' Package folders are named by the ID padded to six digits, so 1154 is 001154.
        Dim set1154 = Path.Combine(Packages, "001154")
        Try
            f.CreateIniFileToolStripMenuItem.PerformClick()
            Dim patternForm = Pelbetra.My.MyProject.Forms.FormPattern
            Assert.Equal(1, f.iSetCounter)
            Assert.Equal(0, f.iRankCounter)

            Answer(Support.Folder(f.FolderBrowserSampleSet, set1154))
            patternForm.ButtonSelectSampleSet.PerformClick()
            ' The ID is read from the folder name without its leading zeros.
            Assert.Equal("1154", patternForm.TextBox_iPackageID.Text)
            patternForm.TextBox_iName.Text = "Demo Pipe Organ"
            patternForm.TextBox_iShortName.Text = "DemoOrgan"
            patternForm.TextBox_iSupplierID.Text = "1154"
            patternForm.TextBox_iSupplierName.Text = "Demo"
            patternForm.TextBox_iVersion.Text = "1.0"
            patternForm.Button_AddThisSet.PerformClick()

            For Each rankFolder In {"Flute8", "Montre8"}
                Answer(Support.Folder(f.FolderBrowserSampleSet, Path.Combine(set1154, rankFolder)))
                patternForm.Button_SelectRank.PerformClick()
                ' Sample set, folder and rank name are all filled from the chosen folder.
                Assert.Equal({"1154", rankFolder, rankFolder}, {patternForm.TextBox_iSampleSet.Text, patternForm.TextBox_iFolder.Text, patternForm.TextBox_iRankName.Text})
                patternForm.Button_AddThisRank.PerformClick()
            Next

            ' The generated text is read back through the same loader as any personal pattern; no
            ' message means it parsed.
            OpenPersonal("created.pat", patternForm.iniRTB.Text)

            Assert.Empty(Messages)
            Assert.Equal(1, f.requiredCount)
            Assert.Equal(1154L, f.PackageID(0))
            Assert.Equal({"Demo Pipe Organ", "1154"}, {f.packageName(0), CStr(f.SupplierID(0))})
            Assert.Equal(2, f.nbrRankInTheSet)
            ' Ranks are numbered from 1 in the order they were added.
            Assert.Equal({"1154", "Flute8", "1", "Flute8"}, {structures.Rank(0).sampleSet, structures.Rank(0).rankFolder,
                                                             structures.Rank(0).rankNumber, structures.Rank(0).rankName})
            Assert.Equal({"Montre8", "2"}, {structures.Rank(1).rankFolder, structures.Rank(1).rankNumber})
            Assert.Equal("Montre8", Box(f, 1).Text)
        Finally
            Pelbetra.My.MyProject.Forms.FormPattern.Close()
        End Try
    End Sub
End Class
