Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '------------- console page layout : sizes the layout gives to the controls it places
    '              ======================================================================
    ' Drawstops take customButton(knobSelectedStyle).w x .h; the other sizes are those of the
    ' styles the resources define (keyboard styles 1 and 2, divisionals 1 and 28, generals 24 and
    ' 6, labels 39, 41 and 5, expression pedal 3).
    Public Const manualKeyWidth As Integer = 12  ' natural key of the manuals
    Public Const pedalKeyWidth As Integer = 20   ' natural key of the pedal
    Public Const keyboardHeight As Integer = 40  ' write_division puts the divisionals 40 pixels below the keyboard
    Public Const divisionalWidth As Integer = 24 ' divisional pistons, 30 pixels apart
    Public Const divisionalHeight As Integer = 16
    Public Const generalSize As Integer = 31     ' generals, Set and Cancel
    Public Const labelWidth As Integer = 120
    Public Const labelHeight As Integer = 24
    Public Const swellBoxWidth As Integer = 40
    Public Const swellBoxHeight As Integer = 60

    ''' <summary>
    ''' Width of manual m's keyboard: its natural keys, from C, side by side.
    ''' </summary>
    Public Function keyboard_Width(ByVal m As Integer) As Integer
        ' Natural keys among the first 0 ... 11 keys of an octave from C.
        Dim naturals() As Integer = {0, 1, 1, 2, 2, 3, 4, 4, 5, 5, 6, 6}
        Dim n As Integer = structures.manual(m).numberOfKeys
        If m = Pedal Then
            Return ((n \ 12) * 7 + naturals(n Mod 12)) * pedalKeyWidth
        Else
            Return ((n \ 12) * 7 + naturals(n Mod 12)) * manualKeyWidth
        End If
    End Function

    ''' <summary>
    ''' Places every control of the console page, from the top down: the stop knobs and tremulants
    ''' in rows in zoneDrawknob, the couplers under them (compute_zone_couplers), the keyboards
    ''' stacked under the couplers with the pedal lowest, each with its label on its left, its
    ''' divisionals under it and its swell box in a column on the right, and the generals row at
    ''' the bottom. When the keyboards reach the generals row, screenH grows to make room.
    ''' </summary>
    Public Sub compute_All_XY_Positions()
        Dim i, m, idx, x1, y1, x2, w, trem As Integer
        ' Top to bottom, as the heights given to write_division in CREATE_ODF_ order them.
        Dim order() As Integer = {choir, Swell, Great, Positive, Pedal}

        ' STOP KNOBS : one every w + 10 pixels across and h + knob_Y_Gap down, the pitch of the
        ' couplers. Knob idx is the idx-th checked stop-rank in the order CREATE_ODF_ writes the
        ' stops (write_stop takes stopKnob(rankID - 1)); a manual's tremulant follows its stops.
        structures.zoneDrawknob.x = 10
        structures.zoneDrawknob.y = 10
        structures.zoneDrawknob.w = screenW - 20
        structures.zoneDrawknob.gapX = structures.customButton(knobSelectedStyle).w + 10
        structures.zoneDrawknob.gapY = structures.customButton(knobSelectedStyle).h + knob_Y_Gap
        ' Last x at which a whole knob still fits, as in compute_zone_couplers.
        x2 = structures.zoneDrawknob.x + structures.zoneDrawknob.w - structures.zoneDrawknob.gapX
        ' Cleared first: write_Objects_Locations saves every knob with a position.
        For i = 0 To structures.nbr_of_StopKnobs
            structures.stopKnob(i).x = 0
            structures.stopKnob(i).y = 0
        Next
        x1 = structures.zoneDrawknob.x
        y1 = structures.zoneDrawknob.y
        idx = 0
        For m = 0 To structures.nbr_of_manuals - 1
            structures.manual(m).numberOfStops = 0
            trem = 0
            For i = 0 To structures.nbr_Of_Ranks - 1
                trem += structures.stopRank(m, i).tremulantID
                If structures.stopRank(m, i).boxChecked Then
                    structures.stopKnob(idx).x = x1
                    structures.stopKnob(idx).y = y1
                    structures.stopKnob(idx).displayedName = structures.stopRank(m, i).displayedName
                    idx += 1
                    structures.manual(m).numberOfStops += 1
                    x1 = x1 + structures.zoneDrawknob.gapX
                    If x1 > x2 Then
                        x1 = structures.zoneDrawknob.x
                        y1 = y1 + structures.zoneDrawknob.gapY
                    End If
                End If
            Next
            ' The test search_tremulant makes before it writes the manual's tremulant.
            structures.manual(m).need_Tremulant_Knob = trem > 0
            structures.tremulant(m).x = 0
            structures.tremulant(m).y = 0
            If structures.manual(m).need_Tremulant_Knob Then
                structures.tremulant(m).x = x1
                structures.tremulant(m).y = y1
                x1 = x1 + structures.zoneDrawknob.gapX
                If x1 > x2 Then
                    x1 = structures.zoneDrawknob.x
                    y1 = y1 + structures.zoneDrawknob.gapY
                End If
            End If
        Next
        ' A row begun counts as a whole row.
        If x1 > structures.zoneDrawknob.x Then y1 = y1 + structures.zoneDrawknob.gapY
        structures.zoneDrawknob.h = y1 - structures.zoneDrawknob.y

        ' COUPLERS : from x = 400, 40 pixels under the top of the screen plus zoneDrawknob.h.
        compute_zone_couplers()

        ' KEYBOARDS : from the row under the last coupler (or where the first would be).
        y1 = structures.ZoneCouplers.y
        For i = 0 To structures.nbr_of_couplers - 1
            If structures.coupler(i).checked Then y1 = Math.Max(y1, structures.coupler(i).y + structures.ZoneCouplers.gapY)
        Next
        x2 = 0 ' right end of the widest keyboard or divisional row
        For Each m In order
            structures.manual(m).need_SwellBox = False
            ' CREATE_ODF_ writes Great whatever its box says, so Great always gets a place.
            If structures.manual(m).is_Actived Or m = Great Then
                w = keyboard_Width(m)
                ' The label on the left needs labelWidth + 20 pixels.
                If menuManualsLocation.Checked Then
                    structures.manual(m).x = Math.Max((screenW - w) \ 2, labelWidth + 20)
                Else
                    structures.manual(m).x = labelWidth + 20
                End If
                structures.manual(m).y = y1
                structures.manual(m).labelPosX = structures.manual(m).x - labelWidth - 10
                structures.manual(m).labelPosY = y1 + 8
                ' The rule write_division applies to a forced position.
                structures.manual(m).divisionalsPosX1 = structures.manual(m).x
                structures.manual(m).divisionalsPosX2 = structures.manual(m).x + 30 * structures.manual(m).numberOfDivisionals
                structures.manual(m).divisionalsPosY = y1 + keyboardHeight
                ' The divisional Cancel is 30 pixels right of the last piston.
                x2 = Math.Max(x2, Math.Max(structures.manual(m).x + w, structures.manual(m).divisionalsPosX2 + 30 + divisionalWidth))
                For i = 0 To structures.nbr_Of_Ranks - 1
                    If structures.stopRank(m, i).boxChecked And structures.stopRank(m, i).enclosure > 0 Then
                        structures.manual(m).need_SwellBox = True
                    End If
                Next
                structures.manual(m).swellBoxY = y1
                ' The row holds the keyboard and its divisionals, or the swell box beside them.
                y1 = y1 + Math.Max(keyboardHeight + divisionalHeight, swellBoxHeight) + 5
            End If
        Next
        ' SWELL BOXES : one column right of all the keyboards, each beside its own keyboard.
        For m = 0 To structures.nbr_of_manuals - 1
            If structures.manual(m).need_SwellBox Then structures.manual(m).swellBoxX = x2 + 10
        Next

        ' GENERALS : where TextBoxGenX and TextBoxGenY put them when that is under the keyboards
        ' and right of Set, else the lowest row TextBoxGenY allows (screenH - 40). write_general
        ' puts Set at x = 30 and Cancel 40 pixels right of the last piston.
        ' When the pedal row would reach the generals, the page grows rather than overlap.
        If y1 > screenH - 40 Then screenH = y1 + 40
        structures.console.generalsPosY = CInt(Val(TextBoxGenY.Text))
        If structures.console.generalsPosY < y1 Or structures.console.generalsPosY > screenH - 40 Then structures.console.generalsPosY = screenH - 40
        structures.console.generalsPosX = Math.Max(CInt(Val(TextBoxGenX.Text)), 30 + generalSize + 10)
        structures.console.generalsPosX2 = structures.console.generalsPosX + 30 * structures.console.nbrOfGenerals
        TextBoxGenX.Text = CStr(structures.console.generalsPosX)
        TextBoxGenY.Text = CStr(structures.console.generalsPosY)
    End Sub

    '------------- drawstop styles : customButton(0 ... 10)
    '              =======================================
    Private Sub select_Drawstop_Style(ByVal style As Integer)
        knobSelectedStyle = style
        ' The items don't uncheck each other, so each is set here.
        WhiteSmallMenuItem.Checked = (style = 0)
        WhiteLargeMenuItem.Checked = (style = 1)
        WoodSmallMenuItem.Checked = (style = 2)
        WoodLargeMenuItem.Checked = (style = 3)
        RectangleWhiteMenuItem.Checked = (style = 4)
        RectangleWoodMenuItem.Checked = (style = 5)
        WhiteVeryLargeMenuItem.Checked = (style = 6)
        WoodVeryLargeMenuItem.Checked = (style = 7)
        WhiteTabMenuItem.Checked = (style = 8)
        RedTabMenuItem.Checked = (style = 9)
        YellowTabMenuItem.Checked = (style = 10)
        ' The knob and coupler pitch follow the style.
        compute_All_XY_Positions()
    End Sub

    Private Sub WhiteSmall(sender As Object, e As EventArgs) Handles WhiteSmallMenuItem.Click
        select_Drawstop_Style(0)
    End Sub

    Private Sub WhiteLarge(sender As Object, e As EventArgs) Handles WhiteLargeMenuItem.Click
        select_Drawstop_Style(1)
    End Sub

    Private Sub WoodSmall(sender As Object, e As EventArgs) Handles WoodSmallMenuItem.Click
        select_Drawstop_Style(2)
    End Sub

    Private Sub WoodLarge(sender As Object, e As EventArgs) Handles WoodLargeMenuItem.Click
        select_Drawstop_Style(3)
    End Sub

    Private Sub RectangleWhite(sender As Object, e As EventArgs) Handles RectangleWhiteMenuItem.Click
        select_Drawstop_Style(4)
    End Sub

    Private Sub RectangleWood(sender As Object, e As EventArgs) Handles RectangleWoodMenuItem.Click
        select_Drawstop_Style(5)
    End Sub

    Private Sub WhiteVeryLarge(sender As Object, e As EventArgs) Handles WhiteVeryLargeMenuItem.Click
        select_Drawstop_Style(6)
    End Sub

    Private Sub WoodVeryLarge(sender As Object, e As EventArgs) Handles WoodVeryLargeMenuItem.Click
        select_Drawstop_Style(7)
    End Sub

    Private Sub WhiteTab(sender As Object, e As EventArgs) Handles WhiteTabMenuItem.Click
        select_Drawstop_Style(8)
    End Sub

    Private Sub RedTab(sender As Object, e As EventArgs) Handles RedTabMenuItem.Click
        select_Drawstop_Style(9)
    End Sub

    Private Sub YellowTab(sender As Object, e As EventArgs) Handles YellowTabMenuItem.Click
        select_Drawstop_Style(10)
    End Sub

    '------------- console checks : preview and positions list
    '              ==========================================
    Private Sub ButtonFastControl_Click(sender As Object, e As EventArgs) Handles ButtonFastControl.Click
        compute_All_XY_Positions()
        ' A new window each time, so it takes the current screen size.
        FastControl.Dispose()
        FastControl.Show()
    End Sub

    Private Sub ButtonDebug_Click(sender As Object, e As EventArgs) Handles ButtonDebug.Click
        Dim i, m, n As Integer, mes As String = ""
        compute_All_XY_Positions()
        For m = 0 To structures.nbr_of_manuals - 1
            n += structures.manual(m).numberOfStops
        Next
        For i = 0 To n - 1
            mes &= "Stop " & i.ToString & "    x = " & structures.stopKnob(i).x.ToString & "   y = " & structures.stopKnob(i).y.ToString & vbCrLf
        Next
        For m = 0 To structures.nbr_of_manuals - 1
            If structures.manual(m).need_Tremulant_Knob Then
                mes &= "Tremulant " & m.ToString & "    x = " & structures.tremulant(m).x.ToString & "   y = " & structures.tremulant(m).y.ToString & vbCrLf
            End If
        Next
        For i = 0 To structures.nbr_of_couplers - 1
            If structures.coupler(i).checked Then
                mes &= "Coupler " & i.ToString & "    x = " & structures.coupler(i).x.ToString & "   y = " & structures.coupler(i).y.ToString & vbCrLf
            End If
        Next
        For m = 0 To structures.nbr_of_manuals - 1
            If structures.manual(m).is_Actived Or m = Great Then
                mes &= "Manual " & m.ToString & "    x = " & structures.manual(m).x.ToString & "   y = " & structures.manual(m).y.ToString & vbCrLf
                mes &= "Label " & m.ToString & "    x = " & structures.manual(m).labelPosX.ToString & "   y = " & structures.manual(m).labelPosY.ToString & vbCrLf
                If structures.manual(m).numberOfDivisionals > 0 Then
                    mes &= "Divisionals " & m.ToString & "    x = " & structures.manual(m).divisionalsPosX1.ToString & "   y = " & structures.manual(m).divisionalsPosY.ToString & vbCrLf
                End If
                If structures.manual(m).need_SwellBox Then
                    mes &= "SwellBox " & m.ToString & "    x = " & structures.manual(m).swellBoxX.ToString & "   y = " & structures.manual(m).swellBoxY.ToString & vbCrLf
                End If
            End If
        Next
        ' The generals row: Set, the first and the last piston, Cancel.
        mes &= "Set    x = 30   y = " & structures.console.generalsPosY.ToString & vbCrLf
        If structures.console.nbrOfGenerals > 0 Then
            mes &= "General 1    x = " & structures.console.generalsPosX.ToString & "   y = " & structures.console.generalsPosY.ToString & vbCrLf
            mes &= "General " & structures.console.nbrOfGenerals.ToString & "    x = " & structures.console.generalsPosX2.ToString & "   y = " & structures.console.generalsPosY.ToString & vbCrLf
        End If
        mes &= "Cancel    x = " & (structures.console.generalsPosX2 + 40).ToString & "   y = " & structures.console.generalsPosY.ToString & vbCrLf
        RTBox.Text = mes
    End Sub

End Class
