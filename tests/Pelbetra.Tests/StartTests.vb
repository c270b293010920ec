''' <summary>
''' Starts the main window through Support.Main, which answers the folder dialog, then checks the
''' stored folder paths and the initial menu state.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartAsksForTheTwoFoldersThenOpensTheMainWindow()
        Dim f = Main()
        Assert.True(PathsAsked)
        Assert.True(f.Visible)
        Assert.Equal(Packages, File.ReadAllText(Path.Combine(DataFolder, "package_path.txt")).Trim())
        Assert.Equal(CustomFolder, f.ODF_Path)
        ' False only if the Options, Parameters and Tools menus were all disabled right after the
        ' start.
        Assert.False(MenusAtStart)
        Assert.Equal("890000", UniqueIDAtStart)
    End Sub
End Class
