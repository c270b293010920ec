' Asks the user where two folders are and saves each confirmed path. Each search button opens a
' folder browser and checks that the chosen path ends with the expected folder name. It then
' writes the path to a text file under the application's data folder and stores it on FormMain.
' The label colour records the outcome, green or red. test_close_FormPaths reads both colours to
' decide whether the close button is enabled, so the form can only be closed once both folders
' have been accepted.
Option Strict Off
Option Explicit On

Imports System.IO
Public Class FormPaths
    Private Sub FormPaths_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Only French gets translated texts here, while test_close_FormPaths also handles Italian
        ' and English.
        If structures.French = True Then
            labelPathLoc01.Text = "FENVEREX a besoin de savoir ou se trouve votre répertoire OrganInstallationPackages"
            LabelPathLoc02.Text = "FENVEREX a besoin de savoir ou se trouve votre répertoire CustomOrganDefinitions"
            ButtonSearch_Package.Text = "Chercher OrganInstallationPackage"
            ButtonSearch_Custom.Text = "Chercher CustomOrganDefinitions"
        End If
        ' Reevaluates the close button from the label colours each time the form is activated.
        test_close_FormPaths()
    End Sub

    Private Sub ButtonSearch_Package_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch_Package.Click
        FolderBrowser1.Description = "Search for OrganInstallationPackages"
        FolderBrowser1.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowser1.ShowNewFolderButton = False
        ' The dialog result is not checked, so the label takes whatever SelectedPath holds once
        ' the dialog closes.
        FolderBrowser1.ShowDialog()

        Label_Package.Text = FolderBrowser1.SelectedPath

        ' Compares the last 25 characters, ignoring case, as a suffix test. For example,
        ' D:\Organ\organinstallationpackages passes, as does any folder whose name merely ends
        ' with that text.
        If Strings.Right(Label_Package.Text, Len("OrganInstallationPackages")).ToUpper = "OrganInstallationPackages".ToUpper Then
            'we create a file in app.path  -                   with the Path
            Dim pathFile As String
            pathFile = Application.StartupPath & "\data\package_path.txt"

            Try
                ' File number 1 is opened for output, which replaces any earlier contents. If the
                ' data folder is missing, the open throws and the label turns red.
                FileOpen(1, pathFile, OpenMode.Output)
                Print(1, Label_Package.Text)
                ' The green label and the preference are set only if the open and write succeed;
                ' on failure the label turns red, as for a wrong folder.
                Label_Package.BackColor = Color.LightGreen
                FormMain.prefSampleSetFolder = Label_Package.Text
            Catch
                Label_Package.BackColor = Color.Red
            Finally
                ' Runs on success and on failure, so file number 1 is released before the other
                ' button reuses it.
                FileClose(1)
            End Try
        Else
            Label_Package.BackColor = Color.Red
        End If
        test_close_FormPaths()
    End Sub

    Private Sub ButtonSearch_Custom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch_Custom.Click
        FolderBrowser1.Description = "Search for CustomOrganDefinitions"
        FolderBrowser1.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowser1.ShowNewFolderButton = False
        FolderBrowser1.ShowDialog()

        Label_custom.Text = FolderBrowser1.SelectedPath

        ' The same suffix test as for the package folder, here over the last 22 characters.
        If Strings.Right(Label_custom.Text, Len("CustomOrganDefinitions")).ToUpper = "CustomOrganDefinitions".ToUpper Then

            'we create a file in app.path  -                   with the Path
            Dim pathFile As String
            pathFile = Application.StartupPath & "\data\custom_path.txt"

            Try
                FileOpen(1, pathFile, OpenMode.Output)
                Print(1, Label_custom.Text)
                Label_custom.BackColor = Color.LightGreen
                FormMain.prefCustomOrganFolder = Label_custom.Text
                ' This branch also sets ODF_Path; the package branch sets only its preference.
                FormMain.ODF_Path = Label_custom.Text

            Catch
                Label_custom.BackColor = Color.Red
            Finally
                FileClose(1)
            End Try

        Else
            Label_custom.BackColor = Color.Red
        End If
        test_close_FormPaths()
    End Sub
    Sub test_close_FormPaths()
        ' Both labels must be green, set only after a successful write. If several language flags
        ' are set, the last matching If wins, so English overrides Italian and French.
        If Label_Package.BackColor = Color.LightGreen And Label_custom.BackColor = Color.LightGreen Then ' we can close.
            Button_closeFormPaths.BackColor = Color.LightGreen
            If structures.French Then Button_closeFormPaths.Text = "OK vous pouvez quitter"
            If structures.Italian Then Button_closeFormPaths.Text = "Ora si può chiudere"
            If structures.English Then Button_closeFormPaths.Text = "Now you can close"
            Button_closeFormPaths.Enabled = True
        Else
            Button_closeFormPaths.BackColor = Color.IndianRed
            If structures.French Then Button_closeFormPaths.Text = "Restez, ce n'est pas OK"
            If structures.Italian Then Button_closeFormPaths.Text = "Non chiudere"
            If structures.English Then Button_closeFormPaths.Text = "Don't close"
            Button_closeFormPaths.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' This can only be clicked after test_close_FormPaths has enabled it, which requires both
    ''' paths to be accepted.
    ''' </summary>
    Private Sub Button_closeForm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_closeFormPaths.Click
        Me.Close()
    End Sub
End Class
