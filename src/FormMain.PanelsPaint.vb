Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class FormMain
	Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    ' MANAGE CONSOLE PANEL
    '-------------------------------------------------------------------------------

    ' 2014.02.08
    Private Sub PanelConsole_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelConsole.Paint
        ' Every repaint copies the stored manual state back into the controls. A change made in
        ' one of these boxes but not yet saved into manual(...) is overwritten on the next paint.
        ' Setting Checked to a different value raises CheckedChanged, so a handler for that event
        ' also runs from here.
        CheckBox_Add_Pedal.Checked = manual(Pedal).is_Actived
        ' Each box reads only the is_Actived flag of its own manual row, picked by the index names
        ' Pedal, Great, Swell, Positive and choir. The boxes are set one after another, so if a
        ' handler fired by an earlier line alters manual(...), the later lines read the altered
        ' values.
        CheckBox_Add_Great.Checked = manual(Great).is_Actived
        CheckBox_Add_Swell.Checked = manual(Swell).is_Actived
        ' Positive has its own row and box just like the other manuals. Five manuals are handled
        ' in all, each with one checkbox here and one key box below.
        CheckBox_Add_Positive.Checked = manual(Positive).is_Actived
        ' VB names are not case-sensitive, so the lowercase choir names the same index as any
        ' other spelling of it elsewhere in the class.
        CheckBox_Add_Choir.Checked = manual(choir).is_Actived
        ' With Option Strict Off the key count is converted to text implicitly. Setting a
        ' different Text raises TextChanged on the box.
        TextBoxKeyPedal.Text = manual(Pedal).numberOfKeys
        ' The key boxes are filled whatever the Add checkboxes above show, so a manual that is not
        ' active still displays its stored key count.
        TextBoxKeyGreat.Text = manual(Great).numberOfKeys
        TextBoxKeySwell.Text = manual(Swell).numberOfKeys
        ' The Positive manual's count goes to TextBoxKeyPosit. The box name is shortened, but the
        ' index used is the full Positive.
        TextBoxKeyPosit.Text = manual(Positive).numberOfKeys
        TextBoxKeyChoir.Text = manual(choir).numberOfKeys
    End Sub
    '-------------------------------------------------------------------------------
    ' MANAGE RANK PANEL
    '-------------------------------------------------------------------------------
    ' Main_PanelConsole_Rank_paint
    ' 2014.09.27
    ' visualizza in arancio i registri attivi, e in verde quelli non attivati
    Private Sub PanelRank_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelRank.Paint
        ' Box cbN shows stopRank index N-1 of the active manual, so cb01 reads index 0 and cb90
        ' reads index 89. The active manual's row must hold at least 90 entries or this throws. A
        ' further box needs its own line here, since there is no loop.
        If stopRank(CInt(activeManual), 0).boxChecked = True Then cb01.BackColor = Color.Orange Else cb01.BackColor = Color.LightGreen
        ' True gives orange and any other value gives light green, so a rank never marked as
        ' checked shows green. Only BackColor is written here, never the box's Checked state.
        If stopRank(CInt(activeManual), 1).boxChecked = True Then cb02.BackColor = Color.Orange Else cb02.BackColor = Color.LightGreen
        ' The same CInt(activeManual) row is read on every line, so all 90 boxes show one manual
        ' at a time. Showing another manual needs activeManual changed and the panel repainted.
        If stopRank(CInt(activeManual), 2).boxChecked = True Then cb03.BackColor = Color.Orange Else cb03.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 3).boxChecked = True Then cb04.BackColor = Color.Orange Else cb04.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 4).boxChecked = True Then cb05.BackColor = Color.Orange Else cb05.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 5).boxChecked = True Then cb06.BackColor = Color.Orange Else cb06.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 6).boxChecked = True Then cb07.BackColor = Color.Orange Else cb07.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 7).boxChecked = True Then cb08.BackColor = Color.Orange Else cb08.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 8).boxChecked = True Then cb09.BackColor = Color.Orange Else cb09.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 9).boxChecked = True Then cb10.BackColor = Color.Orange Else cb10.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 10).boxChecked = True Then cb11.BackColor = Color.Orange Else cb11.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 11).boxChecked = True Then cb12.BackColor = Color.Orange Else cb12.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 12).boxChecked = True Then cb13.BackColor = Color.Orange Else cb13.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 13).boxChecked = True Then cb14.BackColor = Color.Orange Else cb14.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 14).boxChecked = True Then cb15.BackColor = Color.Orange Else cb15.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 15).boxChecked = True Then cb16.BackColor = Color.Orange Else cb16.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 16).boxChecked = True Then cb17.BackColor = Color.Orange Else cb17.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 17).boxChecked = True Then cb18.BackColor = Color.Orange Else cb18.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 18).boxChecked = True Then cb19.BackColor = Color.Orange Else cb19.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 19).boxChecked = True Then cb20.BackColor = Color.Orange Else cb20.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 20).boxChecked = True Then cb21.BackColor = Color.Orange Else cb21.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 21).boxChecked = True Then cb22.BackColor = Color.Orange Else cb22.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 22).boxChecked = True Then cb23.BackColor = Color.Orange Else cb23.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 23).boxChecked = True Then cb24.BackColor = Color.Orange Else cb24.BackColor = Color.LightGreen
        ' Box names use two digits from cb01 onward, so cb25 reads index 24. The leading zero in
        ' the name does not change the rule of box N reading index N-1.
        If stopRank(CInt(activeManual), 24).boxChecked = True Then cb25.BackColor = Color.Orange Else cb25.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 25).boxChecked = True Then cb26.BackColor = Color.Orange Else cb26.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 26).boxChecked = True Then cb27.BackColor = Color.Orange Else cb27.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 27).boxChecked = True Then cb28.BackColor = Color.Orange Else cb28.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 28).boxChecked = True Then cb29.BackColor = Color.Orange Else cb29.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 29).boxChecked = True Then cb30.BackColor = Color.Orange Else cb30.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 30).boxChecked = True Then cb31.BackColor = Color.Orange Else cb31.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 31).boxChecked = True Then cb32.BackColor = Color.Orange Else cb32.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 32).boxChecked = True Then cb33.BackColor = Color.Orange Else cb33.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 33).boxChecked = True Then cb34.BackColor = Color.Orange Else cb34.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 34).boxChecked = True Then cb35.BackColor = Color.Orange Else cb35.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 35).boxChecked = True Then cb36.BackColor = Color.Orange Else cb36.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 36).boxChecked = True Then cb37.BackColor = Color.Orange Else cb37.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 37).boxChecked = True Then cb38.BackColor = Color.Orange Else cb38.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 38).boxChecked = True Then cb39.BackColor = Color.Orange Else cb39.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 39).boxChecked = True Then cb40.BackColor = Color.Orange Else cb40.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 40).boxChecked = True Then cb41.BackColor = Color.Orange Else cb41.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 41).boxChecked = True Then cb42.BackColor = Color.Orange Else cb42.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 42).boxChecked = True Then cb43.BackColor = Color.Orange Else cb43.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 43).boxChecked = True Then cb44.BackColor = Color.Orange Else cb44.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 44).boxChecked = True Then cb45.BackColor = Color.Orange Else cb45.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 45).boxChecked = True Then cb46.BackColor = Color.Orange Else cb46.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 46).boxChecked = True Then cb47.BackColor = Color.Orange Else cb47.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 47).boxChecked = True Then cb48.BackColor = Color.Orange Else cb48.BackColor = Color.LightGreen
        ' From here the boxes are named CB in capitals. VB ignores case in names, and the rule of
        ' box N reading index N-1 carries on unchanged, so CB49 reads index 48.
        If stopRank(CInt(activeManual), 48).boxChecked = True Then CB49.BackColor = Color.Orange Else CB49.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 49).boxChecked = True Then CB50.BackColor = Color.Orange Else CB50.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 50).boxChecked = True Then CB51.BackColor = Color.Orange Else CB51.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 51).boxChecked = True Then CB52.BackColor = Color.Orange Else CB52.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 52).boxChecked = True Then CB53.BackColor = Color.Orange Else CB53.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 53).boxChecked = True Then CB54.BackColor = Color.Orange Else CB54.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 54).boxChecked = True Then CB55.BackColor = Color.Orange Else CB55.BackColor = Color.LightGreen
        ' cb56 is written in lowercase amid the CB names. It still follows the same rule and reads
        ' index 55.
        If stopRank(CInt(activeManual), 55).boxChecked = True Then cb56.BackColor = Color.Orange Else cb56.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 56).boxChecked = True Then CB57.BackColor = Color.Orange Else CB57.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 57).boxChecked = True Then CB58.BackColor = Color.Orange Else CB58.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 58).boxChecked = True Then CB59.BackColor = Color.Orange Else CB59.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 59).boxChecked = True Then CB60.BackColor = Color.Orange Else CB60.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 60).boxChecked = True Then CB61.BackColor = Color.Orange Else CB61.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 61).boxChecked = True Then CB62.BackColor = Color.Orange Else CB62.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 62).boxChecked = True Then CB63.BackColor = Color.Orange Else CB63.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 63).boxChecked = True Then CB64.BackColor = Color.Orange Else CB64.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 64).boxChecked = True Then CB65.BackColor = Color.Orange Else CB65.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 65).boxChecked = True Then CB66.BackColor = Color.Orange Else CB66.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 66).boxChecked = True Then CB67.BackColor = Color.Orange Else CB67.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 67).boxChecked = True Then CB68.BackColor = Color.Orange Else CB68.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 68).boxChecked = True Then CB69.BackColor = Color.Orange Else CB69.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 69).boxChecked = True Then CB70.BackColor = Color.Orange Else CB70.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 70).boxChecked = True Then CB71.BackColor = Color.Orange Else CB71.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 71).boxChecked = True Then CB72.BackColor = Color.Orange Else CB72.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 72).boxChecked = True Then CB73.BackColor = Color.Orange Else CB73.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 73).boxChecked = True Then CB74.BackColor = Color.Orange Else CB74.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 74).boxChecked = True Then CB75.BackColor = Color.Orange Else CB75.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 75).boxChecked = True Then CB76.BackColor = Color.Orange Else CB76.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 76).boxChecked = True Then CB77.BackColor = Color.Orange Else CB77.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 77).boxChecked = True Then CB78.BackColor = Color.Orange Else CB78.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 78).boxChecked = True Then CB79.BackColor = Color.Orange Else CB79.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 79).boxChecked = True Then CB80.BackColor = Color.Orange Else CB80.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 80).boxChecked = True Then CB81.BackColor = Color.Orange Else CB81.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 81).boxChecked = True Then CB82.BackColor = Color.Orange Else CB82.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 82).boxChecked = True Then CB83.BackColor = Color.Orange Else CB83.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 83).boxChecked = True Then CB84.BackColor = Color.Orange Else CB84.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 84).boxChecked = True Then CB85.BackColor = Color.Orange Else CB85.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 85).boxChecked = True Then CB86.BackColor = Color.Orange Else CB86.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 86).boxChecked = True Then CB87.BackColor = Color.Orange Else CB87.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 87).boxChecked = True Then CB88.BackColor = Color.Orange Else CB88.BackColor = Color.LightGreen
        If stopRank(CInt(activeManual), 88).boxChecked = True Then CB89.BackColor = Color.Orange Else CB89.BackColor = Color.LightGreen
        ' Index 89 is the highest index read, so stopRank entries from 90 upward on this manual
        ' never get a colour on this panel.
        If stopRank(CInt(activeManual), 89).boxChecked = True Then CB90.BackColor = Color.Orange Else CB90.BackColor = Color.LightGreen
    End Sub
    '-------------------------------------------------------------------------------
    ' MANAGE SAMPLES PANEL
    '------------------------------------------------------------------------------
    Private Sub PanelSamples_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelSamples.Paint
        ' Paint may run many times, so this method only reads state and writes controls. It
        ' changes nothing in Rank or stopRank.
        Dim tremulantModel As Integer
        ' change of the selected rank
        LabelActiveManual.Text = manual(activeManual).name
        ' This shows the raw index used for Rank and stopRank below.
        LabelActiveRank.Text = activeRank.ToString
        ' Update dati 'Rank'
        If Rank(activeRank).withSeparateNormalRelease = "Y" Then
            ' Only the exact string "Y" counts as on. Any other value, including an empty string,
            ' falls to the Else branch and clears the controls.
            CheckBoxNormalRelease.Checked = True
            ' The label is set after the box, so a CheckedChanged handler on the box that reads
            ' this label still sees the previous rank's folder.
            LabelNormalReleaseFolder.Text = Rank(activeRank).NormalReleaseFolder
        Else
            ' The Else branch mirrors the If branch control for control, so every control filled
            ' for the release is also reset when it is off.
            CheckBoxNormalRelease.Checked = False
            ' Clearing the label stops the folder of the previously shown rank from staying on
            ' screen when the new rank has no separate normal release.
            LabelNormalReleaseFolder.Text = ""
        End If
        ' The medium release touches three controls, one more than the normal release, because it
        ' also carries a duration.
        If Rank(activeRank).withSeparateMediumRelease = "Y" Then
            CheckBoxMediumRelease.Checked = True
            ' The folder text is copied exactly as stored in the Rank entry, with no check made on
            ' it here.
            LabelMediumReleaseFolder.Text = Rank(activeRank).mediumReleaseFolder
            ' The duration is converted to text implicitly, the same way as the key counts on the
            ' console panel.
            TextBoxMediumDuration.Text = Rank(activeRank).mediumDuration
        Else
            ' Each of the three medium controls is reset here. A control left out would keep the
            ' value from the last rank that had a medium release.
            CheckBoxMediumRelease.Checked = False
            LabelMediumReleaseFolder.Text = ""
            ' When the medium release is off, the duration box gets empty text rather than a
            ' number.
            TextBoxMediumDuration.Text = ""
        End If
        ' Follows the same pattern as the medium release, using the short folder and short
        ' duration fields of the same Rank entry.
        If Rank(activeRank).withSeparateShortRelease = "Y" Then
            CheckBoxShortRelease.Checked = True
            ' Folder and duration both come from Rank(activeRank), so the two controls always
            ' describe the same rank.
            LabelShortReleaseFolder.Text = Rank(activeRank).shortReleaseFolder
            ' Same rule as the medium release: the duration box is filled only when the separate
            ' short release is on and is cleared otherwise.
            TextBoxShortDuration.Text = Rank(activeRank).shortDuration
        Else
            ' Unticking the box here may raise CheckedChanged before the label and duration are
            ' cleared, so a handler for that event sees the old text.
            CheckBoxShortRelease.Checked = False
            LabelShortReleaseFolder.Text = ""
            ' After this line, all eight release controls have been written on every path through
            ' the method.
            TextBoxShortDuration.Text = ""
        End If

        ' The tremulant model is read per manual and rank from stopRank, while the release
        ' settings above come from Rank(activeRank) alone. The same rank can therefore show a
        ' different tremulant on each manual but always the same release folders.
        tremulantModel = stopRank(CInt(activeManual), CInt(activeRank)).tremulantModel
        ' A value outside 0 to 5 matches no case, so no button is set here and whichever button
        ' was checked before, possibly for another rank, stays shown.
        Select Case tremulantModel
            ' When AutoCheck is on, setting one radio button to checked clears the others in the
            ' same container, which leaves a single model selected. A value of 0 selects the
            ' no-tremulant button.
            Case 0 : RadioButtonNoTremulant.Checked = True
            ' Each number maps to exactly one button. A model of 3, for example, checks
            ' RadioButtonTremTrumpet8, and this code sets no other button.
            Case 1 : RadioButtonTremFlute8.Checked = True
            Case 2 : RadioButtonTremGambe8.Checked = True
            Case 3 : RadioButtonTremTrumpet8.Checked = True
            ' If the chosen button is already checked, setting it again changes nothing and raises
            ' no CheckedChanged.
            Case 4 : RadioButtonTremSalicet4.Checked = True
            ' 5 is the highest model handled. Adding a model needs a new Case here and a matching
            ' button.
            Case 5 : RadioButtonTremPiccolo2.Checked = True
        End Select
    End Sub

End Class
