Imports System.Reflection

''' <summary>
''' Every test starts from Fresh and reads its results back from the module-level structures arrays
''' and FormMain fields. Those values carry over from one test to the next, so menu states that
''' persist are restored in Finally blocks.
''' </summary>
Public Class ConsoleTests
    ''' <summary>
    ''' The form comes back loaded through the default-template menu item. The starting values
    ''' asserted below are those of that template: Great is the only active manual, and the medium
    ''' release is 400.
    ''' </summary>
    Private Shared Function Fresh() As FormMain
        Return WithPattern(Function(f) f.MenuOpenDefaultTemplate)
    End Function

    ''' <summary>Raises a control's protected On... event method, as the control would.</summary>
    Private Shared Sub Raise(c As Control, method As String, Optional args As EventArgs = Nothing)
        ' A null args becomes EventArgs.Empty, so GetType on the next line has a type to match;
        ' calling it on Nothing would throw.
        args = If(args, EventArgs.Empty)
        ' The method is looked up by its exact parameter type. MouseEventArgs finds
        ' OnMouseUp(MouseEventArgs), and EventArgs finds OnLostFocus or OnLeave. If nothing
        ' matches, GetMethod returns Nothing and Invoke throws.
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(c, {args})
    End Sub

    ''' <summary>
    ''' The returned text is whatever the leave or lost-focus handler left in the box, so callers
    ''' assert the kept value: for example, typing 2500 into the medium duration box gives "".
    ''' </summary>
    Private Shared Function Typed(box As TextBox, text As String, leaveMethod As String) As String
        box.Text = text
        Raise(box, leaveMethod)
        Return box.Text
    End Function

    ''' <summary>
    ''' Setting Value in code does not raise TrackBar.Scroll, which only a user's move raises.
    ''' OnScroll is called so the form's Scroll handler stores the value.
    ''' </summary>
    Private Shared Sub Slide(bar As TrackBar, value As Integer)
        bar.Value = value
        Raise(bar, "OnScroll")
    End Sub

    ''' <summary>
    ''' Clicking another stop and then back makes the form refill its controls from the stored rank,
    ''' so later checks see what was saved and not what stayed on screen.
    ''' </summary>
    Private Shared Sub Reselect(f As FormMain, other As Integer, back As Integer)
        ClickStop(f, other)
        ClickStop(f, back)
    End Sub

    <Fact>
    Public Sub ManualsActivateTheirDivisionKeysDivisionalsAndCouplersOfActiveDivisionsOnly()
        Dim f = Fresh()
        ' Divisions: pedal, great, pedal+great, swell, swell+positive, positive, great+choir.
        Dim couplers = {f.CheckBoxCoupler01, f.CheckBoxCoupler04, f.CheckBoxCoupler07, f.CheckBoxCoupler10, f.CheckBoxCoupler26, f.CheckBoxCoupler27, f.CheckBoxCoupler22}
        ' One character per coupler, in array order. With only Great active, just the great
        ' coupler is on: "0100000".
        Dim enabled = Function() String.Concat(couplers.Select(Function(c) If(c.Enabled, "1", "0")))
        Assert.Equal("0100000", enabled())
        f.CheckBox_Add_Pedal.Checked = True
        ' Adding Pedal enables the pedal coupler and the pedal+great coupler.
        Assert.Equal("1110000", enabled())
        f.CheckBox_Add_Swell.Checked = True
        Assert.Equal("1111000", enabled())
        f.CheckBox_Add_Positive.Checked = True
        Assert.Equal("1111110", enabled())
        f.CheckBox_Add_Swell.Checked = False
        ' Dropping Swell disables the swell and swell+positive couplers but keeps positive. The
        ' Swell radio button is disabled as well.
        Assert.Equal("1110010", enabled())
        Assert.False(f.RadioButtonSwell.Enabled)
        f.CheckBox_Add_Swell.Checked = True
        Assert.Equal("1111110", enabled())
        f.CheckBox_Add_Positive.Checked = False
        Assert.Equal("1111000", enabled())
        f.CheckBox_Add_Choir.Checked = True
        Assert.Equal("1111001", enabled())
        f.CheckBox_Add_Great.Checked = False
        ' With Great off, the great, pedal+great and great+choir couplers all go off, even though
        ' Choir is still active.
        Assert.Equal("1001000", enabled())
        f.CheckBox_Add_Pedal.Checked = False
        Assert.Equal("0001000", enabled())
        ' Manuals 0 to 4 are pedal, great, swell, positive and choir, the order of the key boxes
        ' below. Only swell and choir are left active.
        Assert.Equal({False, False, True, False, True}, structures.manual.Take(5).Select(Function(x) x.is_Actived))
        Assert.Equal({True, False, True}, {f.RadioButtonSwell.Enabled, f.RadioButtonPositive.Enabled, f.RadioButtonChoir.Enabled})

        Dim keyBoxes = {f.TextBoxKeyPedal, f.TextBoxKeyGreat, f.TextBoxKeySwell, f.TextBoxKeyPosit, f.TextBoxKeyChoir}
        Dim typedKeys = {"40", "70", "5", "44", "abc"}
        ' Worked values from the typed ones: pedal 40 is kept as 32 and great 70 as 61. Swell 5
        ' becomes 12, positive 44 is kept, and the non-numeric "abc" on choir gives 12.
        Dim keptKeys = {32, 61, 12, 44, 12}
        For m = 0 To 4
            Assert.Equal(CStr(keptKeys(m)), Typed(keyBoxes(m), typedKeys(m), "OnLostFocus"))
            Assert.Equal(keptKeys(m), structures.manual(m).numberOfKeys)
        Next

        Dim divisionals = {f.NumericPedal, f.NumericGreat, f.NumericSwell, f.NumericPositive, f.NumericChoir}
        For m = 0 To 4
            ' Manual m gets m + 2 divisionals, from 2 on pedal to 6 on choir.
            divisionals(m).Value = m + 2
        Next
        f.NumericGenerals.Value = 8
        Assert.Equal({2, 3, 4, 5, 6}, structures.manual.Take(5).Select(Function(x) x.numberOfDivisionals))
        Assert.Equal(8, structures.console.nbrOfGenerals)
    End Sub

    <Fact>
    Public Sub GreatAndChoirCouplersStayOffWhileGreatIsOffWhateverChangedLast()
        Dim f = Fresh()
        ' Great is switched off before Choir is switched on, so the choir handler must also leave
        ' the great+choir couplers disabled.
        f.CheckBox_Add_Great.Checked = False
        f.CheckBox_Add_Choir.Checked = True
        Assert.False(f.CheckBoxCoupler22.Enabled)
        Assert.False(f.CheckBoxCoupler24.Enabled)
        f.CheckBox_Add_Great.Checked = True
        Assert.True(f.CheckBoxCoupler22.Enabled)
    End Sub

    <Fact>
    Public Sub LeftClickSelectsAStopOnceOnTheActiveManualAndRightClickRemovesIt()
        Dim f = Fresh()
        ClickStop(f, 1)
        Assert.True(structures.stopRank(1, 1).boxChecked)
        Assert.Equal(Color.Orange, f.cb02.BackColor)
        Assert.Equal("Montre 8", f.LabelEditedStop.Text)
        ' A second left click on the same stop does not count it again: clicks on 1, 1 and 3 give
        ' a total of 2.
        ClickStop(f, 1)
        ClickStop(f, 3)
        Assert.Equal("2", f.TextBoxNbTotalStops.Text)

        f.CheckBox_Add_Pedal.Checked = True
        f.RadioButtonPedal.Checked = True
        ' Knob colour follows the active manual. Stop 1 is selected on Great only, so on Pedal the
        ' same knob shows LightGreen.
        Assert.Equal(Color.LightGreen, f.cb02.BackColor)
        ClickStop(f, 1)
        Assert.True(structures.stopRank(0, 1).boxChecked)
        Assert.Equal("3", f.TextBoxNbTotalStops.Text)
        ClickStop(f, 1, MouseButtons.Right)
        ' The second right click finds nothing left to remove, and the total falls back to 2, not
        ' 1.
        ClickStop(f, 1, MouseButtons.Right)
        Assert.False(structures.stopRank(0, 1).boxChecked)
        Assert.Equal(Color.LightGreen, f.cb02.BackColor)
        Assert.Equal("2", f.TextBoxNbTotalStops.Text)

        f.RadioButtonGreat.Checked = True
        Assert.True(structures.stopRank(1, 1).boxChecked)
        Assert.Equal(Color.Orange, f.cb02.BackColor)
        Assert.True(f.cb09.Enabled)
        Assert.Equal("", f.cb10.Text)
        Assert.False(f.cb10.Enabled)
    End Sub

    <Fact>
    Public Sub SoundPreviewPicksTheRanksFirstSampleOnlyWhenSoundIsActivated()
        Dim f = Fresh()
        ' The sound menu's state is kept aside and put back in Finally, since it outlives this
        ' form's test.
        Dim wasOn = f.menuSoundActivated.Checked
        Try
            If wasOn Then f.menuSoundActivated.PerformClick()
            Assert.False(f.soundOn)
            ' "none" marks the field, so the next assertion shows that a click with sound off
            ' picks no sample.
            f.soundFile = "none"
            ClickStop(f, 3)
            Assert.Equal("none", f.soundFile)

            f.menuSoundActivated.PerformClick()
            Assert.True(f.menuSoundActivated.Checked)
            Assert.True(f.soundOn)
            ClickStop(f, 3)
            Assert.EndsWith("\001154\Flute8\048-c.wav", f.soundFile)
            Assert.True(File.Exists(f.soundFile))
            ' Nothing is asserted after this mouse-up, so it only has to run without throwing.
            Raise(f.cb04, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Finally
            If f.menuSoundActivated.Checked <> wasOn Then f.menuSoundActivated.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub ActiveStopSettingsGoToTheSelectedStopAndShowAgainWhenItIsReselected()
        Dim f = Fresh()
        ClickStop(f, 1)
        f.TextBoxDisplayedName.Text = "Montre Great"
        Slide(f.TrackBarVolume36, -5)
        Slide(f.TrackBarVolume96, 4)
        Assert.Equal("-5 dB", f.LabelBassVolume.Text)
        f.TextBoxPitch36.Text = "9500"
        f.TextBoxPitch96.Text = "-12000"
        ' The pitch boxes are clamped as soon as Text changes, with no leave event: 9500 becomes
        ' 9000 and -12000 becomes -9000.
        Assert.Equal({"9000", "-9000"}, {f.TextBoxPitch36.Text, f.TextBoxPitch96.Text})
        Slide(f.TrackBarTremulantDepth, 7)
        f.NumericPipesLayout.Value = 4
        f.CheckBoxIsEnclosed.Checked = True
        ' Checking Enclosed sets swell box model 1 at once.
        Assert.Equal(1D, f.NumericSwellBox.Value)
        f.NumericSwellBox.Value = 3
        f.NumericTruncation.Value = 1
        Assert.Equal("No Truncation", f.LabelTruncation.Text)
        Assert.False(f.TrackBarReverb.Enabled)
        f.NumericTruncation.Value = 2
        Assert.Equal("Fade from start of release", f.LabelTruncation.Text)
        Assert.True(f.TrackBarReverb.Enabled)
        Slide(f.TrackBarReverb, 1500)
        f.TextBoxSampleSet.Text = "10"

        With structures.stopRank(1, 1)
            Assert.Equal("Montre Great", .displayedName)
            ' Every value lands on stopRank(1, 1), the stop selected by the first click.
            Assert.Equal({-5, 4, 9000, -9000, 4, 3, 2, 1500}, { .volume36, .volume96, .pitch36, .pitch96, .pipesLayout, .swellBoxModel, .truncationMode, .reverbTail})
            Assert.Equal(CInt(f.swBoxID(1)), .enclosure)
        End With
        ' Tremulant depth is kept in FormMain.stopTremulantAmp, not in the rank structure.
        Assert.Equal(7, f.stopTremulantAmp(1, 1))
        ' The sample set is stored per rank in structures.Rank, not per stop.
        Assert.Equal("10", structures.Rank(1).sampleSet)

        ClickStop(f, 3)
        Assert.Equal("Flute 8", f.TextBoxDisplayedName.Text)
        Assert.False(f.CheckBoxIsEnclosed.Checked)
        ' Stop 3 was never enclosed, so its enclosure stays 0 and the checkbox shows unchecked.
        Assert.Equal(0, structures.stopRank(1, 3).enclosure)
        ClickStop(f, 1)
        Assert.Equal("Montre Great", f.TextBoxDisplayedName.Text)
        Assert.Equal({-5, 4, 7, 1500}, {f.TrackBarVolume36.Value, f.TrackBarVolume96.Value, f.TrackBarTremulantDepth.Value, f.TrackBarReverb.Value})
        Assert.Equal({"9000", "-9000", "10"}, {f.TextBoxPitch36.Text, f.TextBoxPitch96.Text, f.TextBoxSampleSet.Text})
        Assert.Equal({4D, 3D, 2D}, {f.NumericPipesLayout.Value, f.NumericSwellBox.Value, f.NumericTruncation.Value})
        Assert.True(f.CheckBoxIsEnclosed.Checked)
    End Sub

    <Fact>
    Public Sub TranspositionAndTremulantButtonsStoreTheirValueAndShowItAgainOnTheStop()
        Dim f = Fresh()
        ClickStop(f, 1)
        Dim transpositions = {f.RadioButtonTranspo3, f.RadioButtonTranspo5, f.RadioButtonTranspo7, f.RadioButtonOctaveUp, f.RadioButtonOctaveDown, f.RadioButtonTranspo0}
        ' The cents follow the button order: transposition 3 gives 400, 5 gives 700, 7 gives 1000,
        ' the octaves give plus and minus 1200, and 0 gives 0.
        Dim cents = {400, 700, 1000, 1200, -1200, 0}
        For i = 0 To transpositions.Length - 1
            transpositions(i).Checked = True
            Assert.Equal(cents(i), structures.stopRank(1, 1).transpo)
            Reselect(f, 3, 1)
            Assert.True(transpositions(i).Checked, transpositions(i).Name)
            Assert.Equal(cents(i), structures.stopRank(1, 1).transpo)
        Next
        Assert.Equal(0, structures.stopRank(1, 3).transpo)

        Dim tremulants = {f.RadioButtonTremFlute8, f.RadioButtonTremGambe8, f.RadioButtonTremTrumpet8, f.RadioButtonTremSalicet4, f.RadioButtonTremPiccolo2, f.RadioButtonNoTremulant}
        Dim models = {1, 2, 3, 4, 5, 0}
        For i = 0 To tremulants.Length - 1
            tremulants(i).Checked = True
            Reselect(f, 3, 1)
            Assert.True(tremulants(i).Checked, tremulants(i).Name)
            Assert.Equal(models(i), CInt(structures.stopRank(1, 1).tremulantModel))
            ' Tremulant models 1 to 5 take Great's tremID. No tremulant clears both the model and
            ' the ID to 0.
            Assert.Equal(If(models(i) = 0, 0, structures.manual(1).tremID), CInt(structures.stopRank(1, 1).tremulantID))
        Next
        Assert.Equal(0, CInt(structures.stopRank(1, 3).tremulantModel))
    End Sub

    <Fact>
    Public Sub ReleaseDurationsAreKeptWithin1To1999MsOnLeaveAndTheRankHoldsWhatTheBoxShows()
        Dim f = Fresh()
        ClickStop(f, 1)
        Assert.Equal("400", f.TextBoxMediumDuration.Text)
        Assert.Equal("1500", Typed(f.TextBoxMediumDuration, "1500", "OnLeave"))
        Assert.Equal("1500", structures.Rank(1).mediumDuration)
        ' Values outside 1 to 1999 ms, such as 2500 or 0, clear both the box and the rank to "".
        Assert.Equal("", Typed(f.TextBoxMediumDuration, "2500", "OnLeave"))
        Assert.Equal("", structures.Rank(1).mediumDuration)
        Assert.Equal("", Typed(f.TextBoxMediumDuration, "0", "OnLeave"))
        Assert.Equal("180", Typed(f.TextBoxShortDuration, "180", "OnLeave"))
        Assert.Equal("180", structures.Rank(1).shortDuration)
        Assert.Equal("", Typed(f.TextBoxShortDuration, "3000", "OnLeave"))
        Assert.Equal("", structures.Rank(1).shortDuration)
    End Sub

    <Fact>
    Public Sub OptionsEncloseOrTremulateAWholeManualAndSetWindFlowAndManualsPlace()
        Dim f = Fresh()
        ' The manual placement is saved here and restored in Finally, together with every menu
        ' item left checked.
        Dim centred = f.menuManualsLocation.Checked
        Try
            f.CheckBox_Add_Swell.Checked = True
            f.RadioButtonSwell.Checked = True
            Assert.Equal(0D, f.NumericSwellBox.Value)
            f.menuAllSwellEnclosed.PerformClick()
            f.menuAllPositiveEnclosed.PerformClick()
            f.menuAllChoirEnclosed.PerformClick()
            Assert.True(f.menuAllSwellEnclosed.Checked)
            Assert.Equal(1D, f.NumericSwellBox.Value)
            ' The Swell, Positive and Choir menu items enclose every listed stop of manuals 2 to 4
            ' with that manual's box and model 1. Great stays at enclosure 0.
            For m = 2 To 4
                Assert.Equal(CInt(f.swBoxID(m)), structures.stopRank(m, 8).enclosure)
                Assert.Equal(1, structures.stopRank(m, 0).swellBoxModel)
            Next
            Assert.Equal(0, structures.stopRank(1, 0).enclosure)
            ClickStop(f, 2)
            Assert.True(f.CheckBoxIsEnclosed.Checked)

            f.menuAllSwellWithTremulant.PerformClick()
            Assert.True(f.menuAllSwellWithTremulant.Checked)
            Assert.Equal(structures.manual(2).tremID, CInt(structures.stopRank(2, 5).tremulantID))
            ' The tremulant menu writes model 1 and Swell's tremID to the Swell ranks only.
            ' Great's stop 5 keeps ID 0.
            Assert.Equal(1S, structures.stopRank(2, 5).tremulantModel)
            Assert.Equal(0S, structures.stopRank(1, 5).tremulantID)

            Dim normalFlow = CInt(f.maxflow)
            f.menuStrongWindFlow.PerformClick()
            Assert.True(f.menuStrongWindFlow.Checked)
            Assert.True(CInt(f.maxflow) > normalFlow)
            f.menuStrongWindFlow.PerformClick()
            Assert.False(f.menuStrongWindFlow.Checked)
            ' A second click on strong wind flow unchecks it and restores the exact earlier
            ' maxflow.
            Assert.Equal(normalFlow, CInt(f.maxflow))

            Dim x = structures.manual(1).x
            f.menuManualsLocation.PerformClick()
            Assert.NotEqual(centred, f.menuManualsLocation.Checked)
            Assert.NotEqual(x, structures.manual(1).x)
            f.menuManualsLocation.PerformClick()
            Assert.Equal(x, structures.manual(1).x)
        Finally
            If f.menuManualsLocation.Checked <> centred Then f.menuManualsLocation.PerformClick()
            For Each item In {f.menuAllSwellEnclosed, f.menuAllPositiveEnclosed, f.menuAllChoirEnclosed, f.menuAllSwellWithTremulant, f.menuStrongWindFlow}
                ' Each click toggles the item, so clicking only the checked items leaves them all
                ' unchecked.
                If item.Checked Then item.PerformClick()
            Next
        End Try
    End Sub
End Class
