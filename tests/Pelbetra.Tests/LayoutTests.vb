Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Console layout, the Parameters menu, Fast control and Debug.
''' Dispose gives back the settings a pattern doesn't reset.
''' </summary>
Public Class LayoutTests
    Implements IDisposable

    ''' <summary>
    ''' The initializer runs when each test's instance is created, so Dispose can put back the
    ''' placement that the test started with.
    ''' </summary>
    Private ReadOnly startCentred As Boolean = Main().menuManualsLocation.Checked

    ''' <summary>Great: 3 stops, 3 divisionals; Swell: 2 stops, the last enclosed with a tremulant,
    ''' 2 divisionals; couplers 10, 11 and 16; 6 generals.</summary>
    Private Function TwoManualOrgan() As FormMain
        Dim f = WithPattern(Function(x) x.MenuOpenDefaultTemplate)
        ' Unchecking and then rechecking makes sure CheckedChanged fires even if Swell was already
        ' on. The tremulant button below uses the same pair.
        f.CheckBox_Add_Swell.Checked = False
        f.CheckBox_Add_Swell.Checked = True
        f.RadioButtonSwell.Checked = True
        ClickStop(f, 1)
        ClickStop(f, 3)
        ' This encloses the last stop clicked, stop 3 on Swell, before the Flute 8 tremulant is
        ' set on it.
        f.CheckBoxIsEnclosed.Checked = True
        f.RadioButtonTremFlute8.Checked = False
        f.RadioButtonTremFlute8.Checked = True
        f.RadioButtonGreat.Checked = True
        For Each r In {0, 2, 4}
            ClickStop(f, r)
        Next
        ' The three checkboxes match coupler indices 9, 10 and 15, which the Debug test expects.
        For Each c In {f.CheckBoxCoupler10, f.CheckBoxCoupler11, f.CheckBoxCoupler16}
            c.Checked = True
        Next
        f.NumericGreat.Value = 3
        f.NumericSwell.Value = 2
        f.NumericGenerals.Value = 6
        Return f
    End Function

    ''' <summary>Every placed control as a rectangle, with the sizes FormMain.Layout.vb gives.</summary>
    Private Function Placed(f As FormMain) As List(Of Rectangle)
        ' One knob size, from the selected style, is used for every stop, coupler and tremulant
        ' rectangle.
        Dim s = structures.customButton(structures.knobSelectedStyle)
        Dim r As New List(Of Rectangle)
        ' Stop knobs are numbered across all manuals, so the count is the sum of numberOfStops: 3
        ' + 2 = 5 for TwoManualOrgan.
        For i = 0 To Enumerable.Range(0, 5).Sum(Function(m) structures.manual(m).numberOfStops) - 1
            r.Add(New Rectangle(structures.stopKnob(i).x, structures.stopKnob(i).y, s.w, s.h))
        Next
        For i = 0 To structures.nbr_of_couplers - 1
            If structures.coupler(i).checked Then r.Add(New Rectangle(structures.coupler(i).x, structures.coupler(i).y, s.w, s.h))
        Next
        For m = 0 To 4
            If structures.manual(m).need_Tremulant_Knob Then r.Add(New Rectangle(structures.tremulant(m).x, structures.tremulant(m).y, s.w, s.h))
            With structures.manual(m)
                ' Great is always counted, even when inactive.
                If .is_Actived Or m = FormMain.Great Then
                    r.Add(New Rectangle(.x, .y, f.keyboard_Width(m), FormMain.keyboardHeight))
                    r.Add(New Rectangle(.labelPosX, .labelPosY, FormMain.labelWidth, FormMain.labelHeight))
                    ' The divisional block runs from X1 to X2 + 30 + one divisional width. For
                    ' example, X1 100 and X2 200 give a width of 130 plus that width.
                    If .numberOfDivisionals > 0 Then r.Add(New Rectangle(.divisionalsPosX1, .divisionalsPosY, .divisionalsPosX2 + 30 + FormMain.divisionalWidth - .divisionalsPosX1, FormMain.divisionalHeight))
                    If .need_SwellBox Then r.Add(New Rectangle(.swellBoxX, .swellBoxY, FormMain.swellBoxWidth, FormMain.swellBoxHeight))
                End If
            End With
        Next
        Dim g = FormMain.generalSize
        With structures.console
            ' Three rectangles cover the generals row: one button at x 30, the row from
            ' generalsPosX to generalsPosX2 + g, and one button 40 past X2.
            r.Add(New Rectangle(30, .generalsPosY, g, g))
            r.Add(New Rectangle(.generalsPosX, .generalsPosY, .generalsPosX2 + g - .generalsPosX, g))
            r.Add(New Rectangle(.generalsPosX2 + 40, .generalsPosY, g, g))
        End With
        Return r
    End Function

    Private Sub Raise(c As Control, method As String)
        ' Only On... methods declared on Control that take one EventArgs are found here, such as
        ' OnClick and OnLeave.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub EveryPlacedControlLiesOnTheScreenApartAndCentringMovesTheKeyboards()
        Dim f = TwoManualOrgan()
        Dim greatX As New Dictionary(Of Boolean, Integer)
        For pass = 1 To 2
            ' Pass 1 toggles the placement from its start state and pass 2 toggles it back, so
            ' both placements are checked.
            f.menuManualsLocation.PerformClick()
            Assert.Equal({3, 2}, {structures.manual(FormMain.Great).numberOfStops, structures.manual(FormMain.Swell).numberOfStops})
            ' 5 knobs, 1 tremulant, 3 couplers, 2 x (keyboard, label, divisionals), 1 swell box, Set, generals, Cancel
            Dim r = Placed(f)
            ' 19 rectangles: 5 knobs, 1 tremulant, 3 couplers, 2 x 3 manual parts, 1 swell box and
            ' 3 general parts.
            Assert.Equal(19, r.Count)
            For i = 0 To r.Count - 1
                Assert.True(r(i).X >= 0 And r(i).Y >= 0 And r(i).Right <= f.screenW And r(i).Bottom <= f.screenH, r(i).ToString & " off the screen")
                For j = i + 1 To r.Count - 1
                    Assert.False(r(i).IntersectsWith(r(j)), r(i).ToString & " overlaps " & r(j).ToString)
                Next
            Next
            greatX(f.menuManualsLocation.Checked) = structures.manual(FormMain.Great).x
            If f.menuManualsLocation.Checked Then
                For Each m In {FormMain.Great, FormMain.Swell}
                    ' Centred means the keyboard's centre is within a pixel of the screen's
                    ' centre. With screenW 1016 and width 600, x 208 gives 0.
                    Assert.InRange(2 * structures.manual(m).x + f.keyboard_Width(m) - f.screenW, -1, 1)
                Next
            End If
        Next
        ' Centring moves Great to the right of its uncentred x.
        Assert.True(greatX(False) < greatX(True))
    End Sub

    <Fact>
    Public Sub OnlyAManualWithAnEnclosedCheckedStopGetsASwellBoxBesideItsKeyboard()
        Dim f = TwoManualOrgan()
        f.ButtonDebug.PerformClick()
        With structures.manual(FormMain.Swell)
            Assert.True(.need_SwellBox)
            Assert.Equal(.y, .swellBoxY)
            ' The swell box sits at the keyboard's y, to the right of its end.
            Assert.True(.swellBoxX >= .x + f.keyboard_Width(FormMain.Swell))
        End With
        Assert.False(structures.manual(FormMain.Great).need_SwellBox)
        f.RadioButtonSwell.Checked = True
        ' A right click removes stop 3, Swell's only enclosed stop, so no box is needed after the
        ' Debug button.
        ClickStop(f, 3, MouseButtons.Right)
        f.ButtonDebug.PerformClick()
        Assert.False(structures.manual(FormMain.Swell).need_SwellBox)
    End Sub

    <Fact>
    Public Sub DrawstopStyleItemSetsTheKnobPitchAndChecksOnlyItself()
        Dim f = TwoManualOrgan()
        Dim items = f.MenuDrawstopStyle.DropDownItems.OfType(Of ToolStripMenuItem)().ToList()
        Assert.Equal(11, items.Count)
        For Each c In {(f.WhiteVeryLargeMenuItem, 6), (f.RedTabMenuItem, 9)}
            c.Item1.PerformClick()
            ' The knob pitch is the style's width plus 10.
            Assert.Equal(structures.customButton(c.Item2).w + 10, structures.stopKnob(1).x - structures.stopKnob(0).x)
            Assert.Equal({c.Item1}, items.Where(Function(i) i.Checked))
        Next
    End Sub

    <Fact>
    Public Sub YGapItemSetsTheRowPitchAndChecksOnlyItself()
        Dim f = TwoManualOrgan()
        f.MenuYGap30.PerformClick()
        Assert.Equal(30, CInt(f.knob_Y_Gap))
        Assert.Equal({False, False, True}, {f.MenuYGap10.Checked, f.MenuYGap20.Checked, f.MenuYGap30.Checked})
        ' The row pitch is the knob height plus the chosen gap: h + 30. Coupler index 9 then sits
        ' at 40 + gapY.
        Assert.Equal(structures.customButton(structures.knobSelectedStyle).h + 30, structures.zoneDrawknob.gapY)
        Assert.Equal(40 + structures.zoneDrawknob.gapY, structures.coupler(9).y)
    End Sub

    <Fact>
    Public Sub BackgroundPictureOrCustomImageSetsTheBackground()
        Dim f = WithPattern(Function(x) x.MenuOpenDefaultTemplate)
        Dim png = Path.Combine(Path.GetDirectoryName(CustomFolder), "panel.png")
        Using b As New Bitmap(4, 4)
            b.Save(png, ImageFormat.Png)
        End Using
        ' The picked picture loses its border while the others keep Fixed3D.
        Raise(f.PictureBoxBkGrnd3, "OnClick")
        Assert.Equal(3, f.bkGroundStyle)
        Assert.Equal("SeamlessBackgrounds-WoodPanelling-HorizontalGrain-011.png", structures.customImage.name)
        Assert.Equal({BorderStyle.Fixed3D, BorderStyle.None}, {f.PictureBoxBkGrnd1.BorderStyle, f.PictureBoxBkGrnd3.BorderStyle})
        ' A stock image's name gives way to style 6's own image.
        Raise(f.PictureBoxBkGrnd6, "OnClick")
        Assert.Equal(("background_Images/", "Orgue St-Louis Invalides 1016-680.jpg"), (structures.customImage.folder, structures.customImage.name))
        Raise(f.PictureBoxBkGrnd3, "OnClick")
        ' With Answer given no file, the Custom image item leaves style 3.
        Answer()
        f.MenuCustomImg.PerformClick()
        Assert.Equal(3, f.bkGroundStyle)
        Dim broken = Path.Combine(Path.GetDirectoryName(CustomFolder), "broken.png")
        File.WriteAllText(broken, "not an image")
        Answer(FileName(broken))
        f.MenuCustomImg.PerformClick()
        ' An unreadable file gives exactly one message naming it, and style and image stay
        ' unchanged.
        Assert.Contains("broken.png", Assert.Single(Messages))
        Assert.Equal(3, f.bkGroundStyle)
        Assert.Equal("SeamlessBackgrounds-WoodPanelling-HorizontalGrain-011.png", structures.customImage.name)
        Answer(FileName(png))
        f.MenuCustomImg.PerformClick()
        Assert.Equal(6, f.bkGroundStyle)
        Assert.Equal({png, "panel.png"}, {structures.customImage.file, structures.customImage.name})
        Assert.NotNull(f.PictureBoxBkGrnd6.Image)
    End Sub

    <Fact>
    Public Sub StyleButtonsAndPicturesSetGeneralDivisionalAndLabelStyles()
        Dim f = WithPattern(Function(x) x.MenuOpenDefaultTemplate)
        f.RadioButtonGenToePISTON.Checked = True
        Assert.Equal(6, structures.console.generalStyle)
        Raise(f.PictureBoxRound, "OnClick")
        Assert.Equal(24, structures.console.generalStyle)
        Raise(f.PictureBoxDivRound, "OnClick")
        Assert.Equal(28, structures.divisionalStyle)
        f.RadioButtonDivRect.Checked = True
        Assert.Equal(1, structures.divisionalStyle)
        For Each c In {(f.PictureBoxLabel03, 41), (f.PictureBoxLabel, 5), (f.PictureBoxLabel01, 39)}
            Raise(c.Item1, "OnClick")
            Assert.Equal(c.Item2, structures.labelstyle)
        Next
    End Sub

    <Fact>
    Public Sub LockedScreenTakesTheChosenSizeEvenOnANewPatternUnlockedTheDefault()
        Dim f = Main()
        f.NumericScreenw.Value = 1280
        f.NumericScreenH.Value = 800
        f.CheckBoxLockScreenSize.Checked = True
        Assert.Equal({1280, 800}, {f.screenW, f.screenH})
        ' The knob zone is 20 narrower than the screen: 1280 - 20 = 1260.
        Assert.Equal(1260, structures.zoneDrawknob.w)
        f.MenuOpenDefaultTemplate.PerformClick()
        Assert.Equal({1280, 800}, {f.screenW, f.screenH})
        f.CheckBoxLockScreenSize.Checked = False
        ' Unlocking returns to the default 1016 x 680.
        Assert.Equal({1016, 680}, {f.screenW, f.screenH})
    End Sub

    <Fact>
    Public Sub UniqueIdIsKeptWithin890000And899999OnLeave()
        Dim f = Main()
        ' Worked clamps: 12 rises to 890000, 950000 falls to 899999, and an in-range 891234 is
        ' kept.
        For Each c In {("12", 890000), ("950000", 899999), ("891234", 891234)}
            f.TextBoxUniqueID.Text = c.Item1
            Raise(f.TextBoxUniqueID, "OnLeave")
            Assert.Equal(c.Item2, f.uniqueID)
            Assert.Equal(CStr(c.Item2), f.TextBoxUniqueID.Text)
        Next
    End Sub

    <Fact>
    Public Sub FastControlShowsANewConsolePreviewAtTheCurrentScreenSize()
        Dim f = TwoManualOrgan()
        f.NumericScreenw.Value = 1200
        f.NumericScreenH.Value = 800
        f.CheckBoxLockScreenSize.Checked = True
        f.ButtonFastControl.PerformClick()
        ' My.Forms returns its default FastControl instance, which is read after each click to
        ' check the current preview.
        Dim first = Pelbetra.My.MyProject.Forms.FastControl
        Assert.True(first.Visible)
        Assert.Equal(New Size(1200, 800), first.ClientSize)
        f.CheckBoxLockScreenSize.Checked = False
        f.ButtonFastControl.PerformClick()
        Dim second = Pelbetra.My.MyProject.Forms.FastControl
        Assert.True(second.Visible)
        Assert.Equal(New Size(1016, 680), second.ClientSize)
    End Sub

    <Fact>
    Public Sub DebugListsEachPlacedStopCouplerAndManualAtItsPosition()
        Dim f = TwoManualOrgan()
        f.ButtonDebug.PerformClick()
        ' A line such as "Stop 3  x = 120  y = 40" becomes key "Stop3" with point (120, 40). Lines
        ' that do not match are skipped.
        Dim listed = f.RTBox.Lines.Select(Function(l) Regex.Match(l, "^(\w+) (\d+)\s+x = (-?\d+)\s+y = (-?\d+)")).Where(Function(m) m.Success) _
            .ToDictionary(Function(m) m.Groups(1).Value & m.Groups(2).Value, Function(m) New Point(CInt(m.Groups(3).Value), CInt(m.Groups(4).Value)))
        Dim expected As New Dictionary(Of String, Point)
        For i = 0 To 4
            expected("Stop" & i) = New Point(structures.stopKnob(i).x, structures.stopKnob(i).y)
        Next
        For Each i In {9, 10, 15}
            expected("Coupler" & i) = New Point(structures.coupler(i).x, structures.coupler(i).y)
        Next
        For Each m In {FormMain.Great, FormMain.Swell}
            expected("Manual" & m) = New Point(structures.manual(m).x, structures.manual(m).y)
        Next
        For Each kind In {"Stop", "Coupler", "Manual"}
            ' Each kind is compared as an ordered sequence, so extra, missing or reordered entries
            ' fail.
            Assert.Equal(expected.Where(Function(e) e.Key.StartsWith(kind)), listed.Where(Function(e) e.Key.StartsWith(kind)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim f = Main()
        ' The default FastControl instance is disposed so the next test's Fast control starts
        ' fresh.
        Pelbetra.My.MyProject.Forms.FastControl.Dispose()
        f.CheckBox_Add_Swell.Checked = False
        If f.menuManualsLocation.Checked <> startCentred Then f.menuManualsLocation.PerformClick()
        f.CheckBoxLockScreenSize.Checked = False
        f.NumericScreenw.Value = 1016
        f.NumericScreenH.Value = 680
        f.PictureBoxBkGrnd6.Image = Nothing
        f.TextBoxUniqueID.Text = "890000"
        ' Leave is raised so the handler writes 890000 to FormMain.uniqueID as well as the box.
        Raise(f.TextBoxUniqueID, "OnLeave")
        ' Y gap, drawstop style, background and control styles are a pattern's defaults.
        f.MenuOpenDefaultTemplate.PerformClick()
    End Sub
End Class
