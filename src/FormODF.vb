''' <summary>
''' Edits and searches the text shown in RTB, keeping a copy in FormMain.ODF_Buffer for saving and
''' undo. Each radio button picks the tag to look for, and its caption becomes the search string.
''' ButtonFind works in two modes, chosen by its own caption: the first click searches from the
''' start, and later clicks step from the last hit, kept in memoPoint. Every hit is shown in red
''' bold.
''' </summary>
Public Class FormODF
    Dim searched As String
    Dim searchPoint As Integer
    Dim startPoint As Integer
    Dim memoPoint As Integer
    ' One font for every hit, rather than a new one on each click.
    Dim hitFont As New Font("Verdana", 12, FontStyle.Bold)

    Private Sub Button_Save_ODF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save_ODF.Click
        FormMain.Save_the_ODF()
        ' The buffer is refreshed after saving, so Undo returns to the last saved text, not to the
        ' text first loaded.
        FormMain.ODF_Buffer = RTB.Text
        Hide()
    End Sub

    Private Sub ButtonUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUndo.Click
        RTB.Text = FormMain.ODF_Buffer
    End Sub

    Private Sub RadioFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioFindRank.CheckedChanged, RadioFindGeneral.CheckedChanged, RadioFindLabel.CheckedChanged, RadioFindDivision.CheckedChanged, RadioFindRequired.CheckedChanged, RadioFindStopRank.CheckedChanged, RadioFindStop.CheckedChanged, RadioFindTremulant.CheckedChanged, RadioFindEnclosure.CheckedChanged, RadioFindCoupler.CheckedChanged, RadioFindPage.CheckedChanged, RadioFindCtrl.CheckedChanged, RadioFindKbd.CheckedChanged
        ' Setting the caption back to SEARCH or CHERCHER puts ButtonFind back in first-search mode
        ' for the new tag.
        searched = sender.text
        If searched = "<Label>" Then searched = "<customdisplaylabel>"
        If searched = "<Required>" Then searched = "<requiredinstallationpackage>"
        If structures.French Then ButtonFind.Text = "CHERCHER" Else ButtonFind.Text = "SEARCH"
    End Sub

    Private Sub FormODF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RadioFindDivision.Checked = True
        If structures.French Then
            ButtonFind.Text = "CHERCHER"
            ButtonUndo.Text = "Annuler toutes les modifications"
        End If
    End Sub

    Private Sub ButtonFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFind.Click
        If ButtonFind.Text = "CHERCHER" Or ButtonFind.Text = "SEARCH" Then
            startPoint = 1
            searchPoint = RTB.Find(searched, startPoint, RichTextBoxFinds.None)
            ' A tag that is not in the text (-1) leaves the user's selection as it is.
            If searchPoint >= 0 Then
                With RTB
                    .SelectionFont = hitFont
                    .SelectionColor = Color.Red
                End With
            End If
            RTB.ScrollToCaret()
            ' memoPoint keeps the first hit. A second Find looks ahead, and only a further hit
            ' switches the button to NEXT mode. For hits at 10 and 50, memoPoint is 10, the
            ' look-ahead finds 50, and the caret returns to 10.
            memoPoint = searchPoint
            startPoint = searchPoint + 1
            searchPoint = RTB.Find(searched, startPoint, RichTextBoxFinds.None)
            If searchPoint > 0 Then
                If structures.French Then
                    ButtonFind.Text = "SUIVANT"
                Else
                    ButtonFind.Text = "NEXT"
                End If
            End If

            If memoPoint > 0 Then
                RTB.SelectionStart = memoPoint
                RTB.ScrollToCaret()
            End If
        Else
            ' If memoPoint is -1 or 0, startPoint is at most 1 and the click does nothing.
            startPoint = memoPoint + 1
            If startPoint <= 1 Then Exit Sub

            searchPoint = RTB.Find(searched, startPoint, RichTextBoxFinds.None)
            ' Mono's Find leaves the selection where it was: the caret goes to the hit, as SEARCH does.
            If searchPoint > 0 Then RTB.SelectionStart = searchPoint
            With RTB
                .SelectionFont = hitFont
                .SelectionColor = Color.Red
            End With
            RTB.ScrollToCaret()
            ' When there is no further hit, memoPoint becomes -1, so every later NEXT click stops
            ' at the check above until another radio button is chosen.
            memoPoint = searchPoint
        End If
    End Sub

    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This steps from searchPoint rather than memoPoint. A miss is clamped to 0 at the end, so
        ' the next call exits early.
        startPoint = searchPoint + 1

        If startPoint <= 1 Then Exit Sub

        searchPoint = RTB.Find(searched, startPoint, RichTextBoxFinds.None)
        With RTB
            .SelectionFont = hitFont
            .SelectionColor = Color.Red
        End With
        RTB.ScrollToCaret()
        If searchPoint < 0 Then searchPoint = 0
    End Sub
End Class
