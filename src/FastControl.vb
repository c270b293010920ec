''' <summary>
''' Preview of the console page: each control that compute_All_XY_Positions placed is drawn as a
''' rectangle of its size at its position, with its text.
''' </summary>
Public Class FastControl

    ''' <summary>
    ''' The preview draws at raw page coordinates with no scaling, so the client area is set to the
    ''' page size to show the whole layout.
    ''' </summary>
    Private Sub FastControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The console page size that write_general declares.
        ClientSize = New Size(FormMain.screenW, FormMain.screenH)
    End Sub

    Private Sub FastControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' n is never reset, so it adds up the stops of all manuals. With 10 and 8 stops, knobs 0
        ' to 17 are drawn from one flat stopKnob array.
        Dim i, m, n As Integer
        ' Knobs, tremulants and couplers all use the selected style's button size, the same size
        ' compute_zone_couplers uses to space the coupler grid.
        Dim w As Integer = structures.customButton(knobSelectedStyle).w
        Dim h As Integer = structures.customButton(knobSelectedStyle).h

        ' Stop knobs and tremulants
        For m = 0 To structures.nbr_of_manuals - 1
            n += structures.manual(m).numberOfStops
        Next
        For i = 0 To n - 1
            draw_control(e.Graphics, structures.stopKnob(i).x, structures.stopKnob(i).y, w, h, structures.stopKnob(i).displayedName)
        Next
        For m = 0 To structures.nbr_of_manuals - 1
            If structures.manual(m).need_Tremulant_Knob Then
                draw_control(e.Graphics, structures.tremulant(m).x, structures.tremulant(m).y, w, h, "TREMULANT")
            End If
        Next
        ' Couplers: the name is known once the ODF has been built.
        For i = 0 To structures.nbr_of_couplers - 1
            ' checked is true only for couplers that compute_zone_couplers placed, so couplers
            ' without a position are skipped rather than drawn at 0,0. The label is 1-based, so
            ' coupler(0) shows as "1 …".
            If structures.coupler(i).checked Then
                draw_control(e.Graphics, structures.coupler(i).x, structures.coupler(i).y, w, h, (i + 1).ToString & " " & structures.coupler(i).name)
            End If
        Next
        ' Keyboards with their label, divisionals and swell box
        For m = 0 To structures.nbr_of_manuals - 1
            ' Great is drawn even when it is not activated, just as CREATE_ODF_ always writes the
            ' Great division.
            If structures.manual(m).is_Actived Or m = FormMain.Great Then
                With structures.manual(m)
                    draw_control(e.Graphics, .x, .y, FormMain.keyboard_Width(m), FormMain.keyboardHeight, .name)
                    draw_control(e.Graphics, .labelPosX, .labelPosY, FormMain.labelWidth, FormMain.labelHeight, .name)
                    If .numberOfDivisionals > 0 Then
                        ' The width runs from the first divisional to past the last one. With X1 =
                        ' 100, X2 = 300 and a divisional width of 40, the width is 300 + 30 + 40 -
                        ' 100 = 270.
                        draw_control(e.Graphics, .divisionalsPosX1, .divisionalsPosY, .divisionalsPosX2 + 30 + FormMain.divisionalWidth - .divisionalsPosX1, FormMain.divisionalHeight, "")
                    End If
                    If .need_SwellBox Then
                        draw_control(e.Graphics, .swellBoxX, .swellBoxY, FormMain.swellBoxWidth, FormMain.swellBoxHeight, "Exp." & m)
                    End If
                End With
            End If
        Next
        ' Generals row: Set, the pistons, Cancel
        With structures.console
            draw_control(e.Graphics, 30, .generalsPosY, FormMain.generalSize, FormMain.generalSize, "Set")
            If .nbrOfGenerals > 0 Then
                ' The width covers every piston from the first to the last. With generalsPosX =
                ' 100, generalsPosX2 = 400 and a size of 50, the width is 350.
                draw_control(e.Graphics, .generalsPosX, .generalsPosY, .generalsPosX2 + FormMain.generalSize - .generalsPosX, FormMain.generalSize, "Generals")
            End If
            draw_control(e.Graphics, .generalsPosX2 + 40, .generalsPosY, FormMain.generalSize, FormMain.generalSize, "C")
        End With
    End Sub

    Private Sub draw_control(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal text As String)
        g.DrawRectangle(Pens.Black, x, y, w, h)
        ' The text wraps inside the control's rectangle and is cut off at its edges, using the
        ' form's font.
        g.DrawString(text, Font, Brushes.Black, New RectangleF(x, y, w, h))
    End Sub

End Class
