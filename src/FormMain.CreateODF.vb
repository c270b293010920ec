' Builds the layout of an organ console on screen and writes a complete XML organ definition into
' the editor text box of `formODF`. `compute_zone_couplers` sizes the couplers zone below the
' drawknob zone and gives each checked coupler a cell in a left-to-right, top-to-bottom grid. It
' then derives each coupler's `checked` flag from whether a cell was assigned. `CREATE_ODF_`
' recomputes all positions, sizes the progress bar through `Activer_progressbar`, and appends the
' XML object lists in a fixed order, calling the `write_*` routines that share the same text box
' and counters. It then unlocks editing and saving, unless the build is not allowed to save the
' result.
Partial Public Class FormMain
    Inherits Form

    '------------- "real screens " positions and dimensions management
    '              ======================================================

    Sub compute_zone_couplers() ' cette procedure sert à réalimenter les couplers dans les zones au cas
        '  où ils auraient disparus par un deplacement du drawknobs-zone

        Dim i As Integer, mes As String

        ' The zone starts at a fixed x of 400 and sits 40 below the drawknob zone's height. It
        ' stretches to the screen's right edge less a 20 margin. Its height is 27% of the screen
        ' height less 60; with screenH 1080 that is 1020 × 0.27 = 275.4.
        structures.ZoneCouplers.x = 400
        structures.ZoneCouplers.y = 40 + structures.zoneDrawknob.h
        structures.ZoneCouplers.w = screenW - structures.ZoneCouplers.x - 20
        structures.ZoneCouplers.h = (screenH - 60) * 0.27

        Dim np As Integer, nl As Integer, cmax As Integer
        Dim x1, y1, x2, jndex As Integer


        ' Row count is the zone height over one row pitch (button height plus vertical gap).
        ' Assigning the Double quotient to an Integer rounds to nearest even, so 275 / 50 = 5.5
        ' gives 6. The column count below truncates with Int instead.
        np = structures.ZoneCouplers.h / (structures.customButton(knobSelectedStyle).h + knob_Y_Gap)
        structures.ZoneCouplers.gapY = structures.customButton(knobSelectedStyle).h + knob_Y_Gap

        ' Column pitch is the selected button style's width plus a fixed 10.
        structures.ZoneCouplers.gapX = structures.customButton(knobSelectedStyle).w + 10
        ' Int truncates, so a zone 1500 wide with a pitch of 90 gives 16.67 → 16 columns.
        nl = Int(structures.ZoneCouplers.w / structures.ZoneCouplers.gapX)

        cmax = nl * np

        ' Clears every coupler's coordinates first, so a coupler left unplaced in this run keeps
        ' 0,0, which the final loop reads as unselected.
        For i = 0 To structures.nbr_of_couplers - 1
            structures.coupler(i).x = 0
            structures.coupler(i).y = 0
        Next

        ' The placement cursor starts at the zone's top-left corner and moves one column pitch per
        ' placed coupler.
        x1 = structures.ZoneCouplers.x
        y1 = structures.ZoneCouplers.y

        ' x2 is the last x where a whole button still fits in the row; once the cursor passes it,
        ' the cursor wraps to the zone's left edge on the next row.
        x2 = structures.ZoneCouplers.x + structures.ZoneCouplers.w - structures.ZoneCouplers.gapX

        ' jndex is the coupler slot, not a count of placed couplers. It advances before every
        ' checkbox whether or not that box is checked, so CheckBoxCouplerNN always maps to
        ' coupler(NN-1). The coupler array must therefore hold at least 38 entries.
        jndex = 0
        ' Only a box that is both checked and enabled gets a cell. With x = 400, w = 1500 and
        ' pitch 90, x2 = 1810, so cells run 400, 490 … 1750 (16 per row). The next step gives 1840
        ' > 1810 and wraps to y + gapY.
        If CheckBoxCoupler01.Checked And CheckBoxCoupler01.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        ' Each block repeats the same placement, so block order alone sets the fill order of the
        ' grid.
        jndex += 1
        If CheckBoxCoupler02.Checked And CheckBoxCoupler02.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler03.Checked And CheckBoxCoupler03.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler04.Checked And CheckBoxCoupler04.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler05.Checked And CheckBoxCoupler05.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        jndex += 1
        If CheckBoxCoupler06.Checked And CheckBoxCoupler06.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        jndex += 1
        If CheckBoxCoupler07.Checked And CheckBoxCoupler07.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        jndex += 1
        If CheckBoxCoupler08.Checked And CheckBoxCoupler08.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        jndex += 1
        If CheckBoxCoupler09.Checked And CheckBoxCoupler09.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        jndex += 1
        If CheckBoxCoupler10.Checked And CheckBoxCoupler10.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        jndex += 1
        If CheckBoxCoupler11.Checked And CheckBoxCoupler11.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If
        jndex += 1
        If CheckBoxCoupler12.Checked And CheckBoxCoupler12.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If
        jndex += 1
        If CheckBoxCoupler13.Checked And CheckBoxCoupler13.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler14.Checked And CheckBoxCoupler14.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY

            End If
        End If

        jndex += 1
        If CheckBoxCoupler15.Checked And CheckBoxCoupler15.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler16.Checked And CheckBoxCoupler16.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If
        jndex += 1
        If CheckBoxCoupler17.Checked And CheckBoxCoupler17.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler18.Checked And CheckBoxCoupler18.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler19.Checked And CheckBoxCoupler19.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler20.Checked And CheckBoxCoupler20.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler21.Checked And CheckBoxCoupler21.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler22.Checked And CheckBoxCoupler22.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If
        jndex += 1
        If CheckBoxCoupler23.Checked And CheckBoxCoupler23.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler24.Checked And CheckBoxCoupler24.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler25.Checked And CheckBoxCoupler25.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler26.Checked And CheckBoxCoupler26.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler27.Checked And CheckBoxCoupler27.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler28.Checked And CheckBoxCoupler28.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If
        jndex += 1
        If CheckBoxCoupler29.Checked And CheckBoxCoupler29.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler30.Checked And CheckBoxCoupler30.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler31.Checked And CheckBoxCoupler31.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler32.Checked And CheckBoxCoupler32.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If
        jndex += 1
        If CheckBoxCoupler33.Checked And CheckBoxCoupler33.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler34.Checked And CheckBoxCoupler34.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler35.Checked And CheckBoxCoupler35.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler36.Checked And CheckBoxCoupler36.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        jndex += 1
        If CheckBoxCoupler37.Checked And CheckBoxCoupler37.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If

        End If
        jndex += 1
        If CheckBoxCoupler38.Checked And CheckBoxCoupler38.Enabled Then
            structures.coupler(jndex).x = x1
            structures.coupler(jndex).y = y1
            x1 = x1 + structures.ZoneCouplers.gapX
            If x1 > x2 Then
                x1 = structures.ZoneCouplers.x
                y1 = y1 + structures.ZoneCouplers.gapY
            End If
        End If

        ' Derives each coupler's selected flag from its coordinates. Placed couplers always have x
        ' ≥ 400 and y ≥ 40, while unplaced ones were reset to 0. Slots past the 38 handled above
        ' therefore always end unselected.
        For i = 0 To structures.nbr_of_couplers - 1
            If structures.coupler(i).x > 0 And structures.coupler(i).y > 0 Then
                structures.coupler(i).checked = True
                mes = "Coupler " & i.ToString & "    x = " & structures.coupler(i).x.ToString & "   y = " & structures.coupler(i).y.ToString & vbCrLf
            Else
                structures.coupler(i).checked = False
            End If

        Next


    End Sub

    '------------------ utilitaires entrée-sortie
    '                   =======================

    Private Sub ManualsLocationCenter_Click(sender As Object, e As EventArgs) Handles menuManualsLocation.Click
        ' Toggling the menu check changes how manuals are placed, so every screen position is
        ' recomputed at once.
        menuManualsLocation.Checked = Not menuManualsLocation.Checked
        compute_All_XY_Positions()
    End Sub

    ''' <summary>
    ''' Precomputes the total step count so that ProgressBar.Value, advanced by CREATE_ODF_, stays
    ''' within Maximum. The fixed part here is 12, which equals the fixed increments in CREATE_ODF_.
    ''' Each optional division checkbox adds one step on both sides.
    ''' </summary>
    Private Sub Activer_progressbar()  ' calcule le nombre de lignes de commande produites par le CREATE ODF sur showStop
        Dim i, pgmax As Integer
        ' Two steps for the header written before the general section, then one for the general
        ' section.
        pgmax = 2 ' version et installation package
        pgmax += 1 ' Organ
        If CheckBox_Add_Pedal.Checked = True Then pgmax += 1
        pgmax += 1 ' Great: CREATE_ODF_ writes it whatever its checkbox says
        If CheckBox_Add_Swell.Checked = True Then pgmax += 1
        If CheckBox_Add_Positive.Checked = True Then pgmax += 1
        If CheckBox_Add_Choir.Checked = True Then pgmax += 1
        ' These 8 steps match the eight single increments CREATE_ODF_ makes after the divisions,
        ' from couplers through the tremulant search.
        pgmax += 1 : pgmax += 5 : pgmax += 2 ' custom display page X
        ' Each stop is budgeted three steps.
        For i = 0 To nbr_of_manuals - 1 ' manual
            ' For two manuals of 10 stops each, this adds 60, so the maximum becomes 72 plus one
            ' per checked optional division.
            pgmax += manual(i).numberOfStops * 3
        Next
        ' Value is reset before Maximum is set, so each run starts the bar from zero whatever the
        ' previous run left.
        ProgressBar.Value = 0
        ProgressBar.Maximum = pgmax
        ProgressBar.Visible = True


    End Sub

    '============================ ODF =================================================================
    Private Sub CREATE_ODF_(sender As Object, e As EventArgs) Handles Button_create_ODF.Click
        Dim i, j, k, jndex, mndex As Integer


        FastControl.Dispose()
        formODF.Dispose()
        ' Red on the edit and save buttons marks the text as being rebuilt until the green at the
        ' end of this method.
        Button_Edit_ODF.BackColor = Color.IndianRed
        Button_Edit_ODF.Refresh()
        Button_Save_ODF.BackColor = Color.IndianRed
        Button_Save_ODF.Refresh()

        ' rankID restarts at 1 for every build and is reset again before the stop-rank and stop
        ' lists.
        rankID = 1


        ' Positions must be current before any write routine reads coordinates. The progress
        ' maximum is then taken from the same checkbox state the writing below uses.
        compute_All_XY_Positions()
        Activer_progressbar()

        ' entete standart
        ' ---------------
        ProgressBar.Value += 2
        ' Plain assignment discards any earlier document, and every later line appends with &=.
        ' Each append re-sets the whole RichTextBox text, so the cost grows with document length.
        formODF.RTB.Text = "<?xml version=""1.0"" encoding=""UTF-8""?>"
        formODF.RTB.Text &= vbLf & "<Hauptwerk FileFormat = ""CustomOrgan"" FileFormatVersion = ""4.0"">"
        ' The running version number is embedded in an XML comment inside the output.
        formODF.RTB.Text &= vbLf & "<!-- version interne : Fenverex 2014-" & version.ToString & "-->"
        formODF.RTB.Text &= vbLf & "<!-- copyright : " & My.Application.Info.Copyright & "-->"


        write_general()
        ProgressBar.Value += 1
        ' DoEvents lets the form repaint the progress bar during the long build. It also lets
        ' other queued UI events run before the build finishes.
        System.Windows.Forms.Application.DoEvents()

        ' No line feed precedes this tag, so it directly follows whatever write_general last
        ' appended.
        formODF.RTB.Text &= "<ObjectList ObjectType = ""requiredinstallationpackage"">"
        formODF.RTB.Text &= My.Resources.r02_required
        ' One entry per required package, indices 0 to requiredCount - 1. A count of zero leaves
        ' only the fixed resource text inside the list.
        For i = 0 To requiredCount - 1 : write_required(i) : Next
        formODF.RTB.Text &= vbLf & "</ObjectList>"




        write_custom_display_page()


        ' Divisions are written in a fixed order: Pedal, Great, Swell, Positive, Choir. Each call
        ' receives a division value, two name strings, a console style and a number that differs
        ' per division.
        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType = ""division"">"
        If CheckBox_Add_Pedal.Checked Then
            write_division(Pedal, "PEDAL", "PEDAL", structures.console.pedalStyle, 550)
            ProgressBar.Value += 1
            System.Windows.Forms.Application.DoEvents()

        End If

        ' Great is written whatever its checkbox says, which is why Activer_progressbar counts it
        ' unconditionally.
        write_division(Great, "GREAT", "Great", structures.console.kbdStyle, 240)
        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()


        If CheckBox_Add_Swell.Checked Then
            write_division(Swell, "SWELL", "Swell", structures.console.kbdStyle, 160)
            ProgressBar.Value += 1
            System.Windows.Forms.Application.DoEvents()

        End If
        If CheckBox_Add_Positive.Checked Then
            write_division(Positive, "POSITIVE", "Posit", structures.console.kbdStyle, 320)
            ProgressBar.Value += 1
            System.Windows.Forms.Application.DoEvents()

        End If
        If CheckBox_Add_Choir.Checked Then
            write_division(choir, "CHOIR", "Choir", structures.console.kbdStyle, 80)
            ProgressBar.Value += 1
            System.Windows.Forms.Application.DoEvents()

        End If

        formODF.RTB.Text &= vbLf & "</ObjectList>"

        '>>>>>>>>>>>>>>>   coupleurs
        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType=""coupler"">"
        ' The coupler counter is cleared before write_couplers, so coupler numbering starts over
        ' on every build.
        couplerCount = 0
        write_couplers()
        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()

        formODF.RTB.Text &= vbLf & "</ObjectList>"

        ''''' ============== custom display page ====================================== '
        formODF.RTB.Text &= vbLf & My.Resources.r08_custom_manual
        formODF.RTB.Text &= vbLf & My.Resources.r10_Hwk_old_pedal_style
        ' This method writes no opening tag matching this closing one before it.
        formODF.RTB.Text &= vbLf & "</ObjectList>"

        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()


        ' The control-style list mixes fixed resource blocks with entries generated for the
        ' currently selected knob style.
        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType = ""customdisplaycontrolstyle"">"
        formODF.RTB.Text &= vbLf & My.Resources.r12_custom_control1
        formODF.RTB.Text &= vbLf & My.Resources.button03_15x15
        '  si jamais  de nouvelles variantes de controles boutons voient le jour,, nous prÃ©ferons 
        '  ne pas inclure le code standart du draw Knob et prÃ©fÃ©rons le redÃ©finir ici selon le model
        '  standart  (non variable)
        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()

        write_custom_display_control_ID_2(knobSelectedStyle)
        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()

        write_custom_display_Tabs()
        write_custom_display_labels()

        ' These resource blocks are appended with no line feed between them, so each block carries
        ' its own line breaks.
        formODF.RTB.Text &= My.Resources.r14_exp_pedal
        formODF.RTB.Text &= My.Resources.r15_custom_control4
        formODF.RTB.Text &= My.Resources.r17_toe_piston
        formODF.RTB.Text &= My.Resources.button01_31x30
        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()

        formODF.RTB.Text &= My.Resources.r16_custom_label

        formODF.RTB.Text &= vbLf & "</ObjectList>"

        '<<<<<<<<<<<<<<<<   label objectlist
        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType=""customdisplaylabel"">"
        ' Label objects go in their own list, separate from the label controls written inside the
        ' control-style list above.
        write_labels()
        formODF.RTB.Text &= vbLf & "</ObjectList>"
        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()


        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType = ""enclosure"">"
        ' One enclosure per manual flagged as needing a swell box. If no manual is flagged, the
        ' list is written empty.
        For mndex = 0 To structures.nbr_of_manuals - 1
            If structures.manual(mndex).need_SwellBox Then
                write_enclosure(mndex)
            End If
        Next

        formODF.RTB.Text &= vbLf & "</ObjectList>"


        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()


        search_tremulant()

        ProgressBar.Value += 1
        System.Windows.Forms.Application.DoEvents()


        '    '>>>>>>>>>>>    write RANKS
        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType=""rank"">"
        ' Ranks are numbered by counting checked (manual, rank) pairs in manual-major order, so a
        ' rank checked on two manuals is written twice. For example, manual 0 with ranks 0 and 2
        ' checked and manual 1 with rank 0 checked gives numbers 1, 2, 3.
        rankcount = 0
        For j = 0 To structures.nbr_of_manuals - 1
            For i = 0 To structures.nbr_Of_Ranks - 1 ' creation de la liste des rangs
                If structures.stopRank(j, i).boxChecked Then
                    System.Windows.Forms.Application.DoEvents()
                    rankcount += 1
                    write_rank(rankcount, structures.Rank(i).rankName, structures.Rank(i).rankNumber, j, i)
                End If
            Next
        Next

        formODF.RTB.Text &= vbLf & "</ObjectList>"

        '>>>>>>>>>>>    write STOP RANK's
        rankID = 1
        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType = ""stoprank"">"
        ' Walks the same manual-then-rank order as the rank list, so stop ranks come out in the
        ' same sequence. The name passed joins the current rankID and the rank name; rankID 1 with
        ' rank name "Flute 8" gives "1 Flute 8".
        For j = 0 To structures.nbr_of_manuals - 1
            For i = 0 To structures.nbr_Of_Ranks - 1
                If structures.stopRank(j, i).boxChecked Then
                    write_stop_rank(j, i, rankID & " " & structures.Rank(i).rankName)
                End If
            Next
        Next

        formODF.RTB.Text &= vbLf & "</ObjectList>"

        '>>>>>>>>>>>    write STOPS
        rankID = 1
        formODF.RTB.Text &= vbLf & "<ObjectList ObjectType = ""stop"">"
        ' jndex restarts at 0 for each manual, so stops are numbered within their manual. If
        ' manual 0 has ranks 1 and 4 checked, they get 1 and 2, and manual 1 starts again at 1.
        For k = 0 To structures.nbr_of_manuals - 1
            jndex = 0
            For j = 0 To structures.nbr_Of_Ranks - 1
                If structures.stopRank(k, j).boxChecked Then
                    jndex += 1
                    write_stop(k, j, jndex)
                End If
            Next
        Next

        formODF.RTB.Text &= vbLf & "</ObjectList>"

        ' Closes the root element opened in the header at the start of the build.
        formODF.RTB.Text &= vbLf & "</Hauptwerk>"


        ' Green plus enabled edit and save buttons signal that the complete document is in the
        ' text box.
        Button_Edit_ODF.BackColor = Color.LightGreen
        Button_Save_ODF.BackColor = Color.LightGreen
        Button_Edit_ODF.Enabled = True
        Button_Save_ODF.Enabled = True

        ' Saving the custom organ settings is only enabled once a build has completed.
        Menu_Save_Custom_Organ_Settings.Enabled = True

        'on sauve ce buffer si jamais l'utilisateur clique pour reinitropduire l'odf original
        ODF_Buffer = formODF.RTB.Text


        ' Without permission, the generated text is replaced by a notice in French or English. The
        ' buffer saved just above is cleared, and saving is disabled both here and in the editor
        ' form, so the generated document cannot be saved or restored.
        If allowCustomSamplesetODF = False Then
            If French Then
                formODF.RTB.Text = "DESOLÉ MAIS SEULE LA VERSION ENREGISTREÉ PERMET DE SAUVER L'ODF DE CET ORGUE."
            Else
                formODF.RTB.Text = "SORRY BUT WITH THIS UNREGISTRED VERSION YOU CANNOT CREATE THE ODF OF THIS ORGAN"
            End If

            ODF_Buffer = ""
            Button_Save_ODF.Enabled = False
            formODF.Button_Save_ODF.Enabled = False
        End If

    End Sub


End Class
