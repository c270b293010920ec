Imports System.Reflection

''' <summary>
''' Test support: the program's default forms as the program joins them, started once as on a first
''' start, with the stand-in folders of stubs/, and the answers to the modal dialogs they open (Mono's
''' dialogs are managed forms: a timer finds the open one and answers it).
''' </summary>
Module Support
    Public ReadOnly Repo As String = FindRepo(Application.StartupPath)
    Public ReadOnly Packages As String = Path.Combine(Repo, "stubs", "HauptwerkUserData", "OrganInstallationPackages")
    ''' <summary>A fresh CustomOrganDefinitions folder, so saved organs don't land in the checkout.</summary>
    Public ReadOnly CustomFolder As String = Path.Combine(Path.GetTempPath(), "pelbetra-tests-" & Process.GetCurrentProcess().Id, "CustomOrganDefinitions")
    Public ReadOnly DataFolder As String = Path.Combine(Application.StartupPath, "data")
    ''' <summary>FormPaths asked for the folders when the main window started.</summary>
    Public PathsAsked As Boolean
    ''' <summary>Options, Parameters and Tools menus usable, and the unique ID shown, right after the start.</summary>
    Public MenusAtStart As Boolean
    Public UniqueIDAtStart As String
    ''' <summary>Texts of the message boxes answered since the last Answer.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private WithEvents ticker As New Timer With {.Interval = 150}

    Private Function FindRepo(dir As String) As String
        Do Until Directory.Exists(Path.Combine(dir, "stubs"))
            dir = Path.GetDirectoryName(dir)
        Loop
        Return dir
    End Function

    ''' <summary>The main window, started on its first call with no path files next to the exe.</summary>
    Public Function Main() As FormMain
        Dim f As FormMain = Pelbetra.My.MyProject.Forms.FormMain
        If Not f.Visible Then
            Directory.CreateDirectory(CustomFolder)
            File.Delete(Path.Combine(DataFolder, "package_path.txt"))
            File.Delete(Path.Combine(DataFolder, "custom_path.txt"))
            Dim paths As FormPaths = Pelbetra.My.MyProject.Forms.FormPaths
            Answer(Sub(w)
                       PathsAsked = w Is paths
                       paths.ButtonSearch_Package.PerformClick()
                   End Sub,
                   Folder(paths.FolderBrowser1, Packages),
                   Sub(w) paths.ButtonSearch_Custom.PerformClick(),
                   Folder(paths.FolderBrowser1, CustomFolder),
                   Sub(w) paths.Button_closeFormPaths.PerformClick())
            f.Show()
            Application.DoEvents()
            MenusAtStart = f.Menu_Options.Enabled Or f.Menu_Parameters.Enabled Or f.Menu_Tools.Enabled
            UniqueIDAtStart = f.TextBoxUniqueID.Text
        End If
        Return f
    End Function

    ''' <summary>The main window with a shipped pattern open through its File menu item.</summary>
    Public Function WithPattern(item As Func(Of FormMain, ToolStripMenuItem)) As FormMain
        Dim f = Main()
        item(f).PerformClick()
        Return f
    End Function

    ''' <summary>Left or right click on a stop box, as the user does.</summary>
    Public Sub ClickStop(f As FormMain, rankIndex As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Dim box As Label = f.PanelRank.Controls("cb" & Format(rankIndex + 1, "00"))
        Dim onMouseDown = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        onMouseDown.Invoke(box, {New MouseEventArgs(button, 1, 5, 5, 0)})
    End Sub

    ''' <summary>
    ''' Queues the answers to the next modal windows, in the order they open. Message boxes need no
    ''' answer: their text goes to Messages and they are closed with OK.
    ''' </summary>
    Public Sub Answer(ParamArray actions() As Action(Of Form))
        answers.Clear()
        Messages.Clear()
        For Each a In actions
            answers.Enqueue(a)
        Next
        ticker.Start()
    End Sub

    ''' <summary>A file dialog answered with this file.</summary>
    Public Function FileName(file As String) As Action(Of Form)
        Return Sub(w)
                   w.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).Last().Text = file
                   Press(w, "Open", "Save")
               End Sub
    End Function

    ''' <summary>A folder dialog answered with this folder.</summary>
    Public Function Folder(dialog As FolderBrowserDialog, dir As String) As Action(Of Form)
        Return Sub(w)
                   dialog.SelectedPath = dir
                   Press(w, "OK")
               End Sub
    End Function

    Private Sub Press(w As Control, ParamArray texts() As String)
        For Each c As Control In w.Controls
            If TypeOf c Is Button AndAlso texts.Contains(c.Text) Then
                DirectCast(c, Button).PerformClick()
                Exit Sub
            End If
            Press(c, texts)
        Next
    End Sub

    ' A window whose answer runs (and may wait in a dialog it opened), or an answer not yet begun.
    Private ReadOnly acting As New List(Of Form)
    Private pending As Boolean

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        Dim w As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal And f.Visible)
        If w Is Nothing OrElse pending OrElse acting.Contains(w) Then Exit Sub
        Dim text = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then
            Messages.Add(text.GetValue(w))
            Press(w, "OK")
        ElseIf answers.Count > 0 Then
            ' Begun from the message loop, not from this tick: Mono fires no tick while one runs,
            ' and the answer may open a dialog of its own.
            Dim a = answers.Dequeue()
            pending = True
            w.BeginInvoke(New Action(Sub()
                                         pending = False
                                         acting.Add(w)
                                         Try
                                             a(w)
                                         Finally
                                             acting.Remove(w)
                                         End Try
                                     End Sub))
        Else
            ' Nothing was asked of this window: cancel it rather than wait forever.
            Press(w, "Cancel")
            If w.Visible Then w.Close()
        End If
    End Sub
End Module
