<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ReadIniTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test writes its own temp file.
    ''' </summary>
    Private ReadOnly path As String = System.IO.Path.GetTempFileName()

    Private Function Ini(text As String) As String
        File.WriteAllText(path, text)
        Return path
    End Function

    <Fact>
    Public Sub SectionAndKeyMatchWhateverTheirCaseAndValuesAreTrimmed()
        ' Section and key match in any case and the value loses its spaces; a numeric default
        ' still gives a string result.
        Ini("[RANK_00]" & vbLf & "samplefolder=Flute8" & vbLf & "checked= Y " & vbLf & "SK_style=3" & vbLf)
        Assert.Equal("Flute8", read_inifile.read_ini(path, "rank_00", "sampleFolder", ""))
        Assert.Equal("Y", read_inifile.read_ini(path, "RANK_00", "checked", "N"))
        Assert.Equal("3", read_inifile.read_ini(path, "Rank_00", "SK_Style", 0))
    End Sub

    <Fact>
    Public Sub KeyOfTheSameNameInAnotherSectionIsNotTaken()
        ' Only keys inside the named section count: B has no name key, so the default comes back.
        Ini("[A]" & vbLf & "name=first" & vbLf & "[B]" & vbLf & "other=x" & vbLf & "[C]" & vbLf & "name=third" & vbLf)
        Assert.Equal("third", read_inifile.read_ini(path, "C", "name", "none"))
        Assert.Equal("none", read_inifile.read_ini(path, "B", "name", "none"))
    End Sub

    <Fact>
    Public Sub MissingSectionKeyOrFileGiveTheDefaultAsAString()
        Ini("[CONSOLE]" & vbLf & "name=Org" & vbLf)
        ' The default comes back converted to text, 32 as "32", also when the file itself is
        ' missing.
        Assert.Equal("32", read_inifile.read_ini(path, "MANUALS", "name", 32))
        Assert.Equal("NoName", read_inifile.read_ini(path, "CONSOLE", "title", "NoName"))
        Assert.Equal("10", read_inifile.read_ini(path & ".missing", "CONSOLE", "name", 10))
    End Sub
End Class
