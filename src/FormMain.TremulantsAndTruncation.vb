' Handlers that copy tremulant and truncation choices from the form into the shared structures
' arrays and refresh the matching labels. Most of them write to the stopRank entry picked by
' activeManual and activeRank, so those indices must already point at the rank being edited. The
' menu handler instead writes to every rank of the Swell manual.
Option Strict Off
Option Explicit On

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form
    'ui

    Private Sub RadioButtonTremPiccolo2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTremPiccolo2.CheckedChanged
        ' The handler does not test Checked, so it also runs when this button is being unchecked;
        ' the rank takes model 5 and the manual's tremID either way.
        structures.stopRank(activeManual, activeRank).tremulantModel = 5
        structures.stopRank(activeManual, activeRank).tremulantID = structures.manual(activeManual).tremID
        LabelTremulant.Text = structures.manual(activeManual).tremID.ToString
    End Sub

    Private Sub RadioButtonNoTremulant_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonNoTremulant.CheckedChanged
        ' Model 0 and ID 0 together mark a rank with no tremulant, and the label is cleared to
        ' match.
        structures.stopRank(activeManual, activeRank).tremulantModel = 0
        structures.stopRank(activeManual, activeRank).tremulantID = 0
        LabelTremulant.Text = ""
    End Sub

    Private Sub AllSwellWithTremulantToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAllSwellWithTremulant.Click
        ' The menu item toggles its own check mark; unchecking it leaves every Swell rank with the
        ' tremulant it was already given.
        menuAllSwellWithTremulant.Checked = Not menuAllSwellWithTremulant.Checked
        If menuAllSwellWithTremulant.Checked = True Then
            For i As Integer = 0 To structures.nbr_Of_Ranks - 1
                structures.stopRank(Swell, i).tremulantID = structures.manual(Swell).tremID
                structures.stopRank(Swell, i).tremulantModel = 1
            Next
        End If
    End Sub

    Private Sub NumericTruncation_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericTruncation.ValueChanged
        ' The decimal value is narrowed to Int16 and stored before the Select. A value outside 1
        ' to 3 is therefore still saved, while the label and reverb trackbar stay as they were.
        structures.stopRank(activeManual, activeRank).truncationMode = Convert.ToInt16(NumericTruncation.Value)
        Select Case NumericTruncation.Value
            Case 1
                LabelTruncation.Text = "No Truncation"
                ' Without truncation the release is not faded, so the reverb trackbar is disabled;
                ' modes 2 and 3 enable it.
                TrackBarReverb.Enabled = False
            Case 2
                LabelTruncation.Text = "Fade from start of release"
                TrackBarReverb.Enabled = True
            Case 3
                LabelTruncation.Text = "Fade from first marker in release"
                TrackBarReverb.Enabled = True
        End Select
    End Sub

End Class
