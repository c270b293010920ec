''' <summary>
''' Reads one value from an INI text file (.pat patterns and .COD settings).
''' </summary>
Module read_inifile

    ''' <summary>
    ''' Returns the value of key in [section] of the file at path, trimmed. Section and key names
    ''' match whatever their letter case. A missing file, section or key gives the default.
    ''' </summary>
    Public Function read_ini(ByVal path As String, ByVal section As String, ByVal key As String, ByVal defaultValue As Object) As String
        If Not File.Exists(path) Then Return CStr(defaultValue)
        Dim inSection As Boolean = False
        For Each line As String In File.ReadAllLines(path)
            Dim l As String = line.Trim()
            If l.StartsWith("[") And l.EndsWith("]") Then
                inSection = String.Equals(l.Substring(1, l.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection And l.Contains("=") Then
                Dim p As Integer = l.IndexOf("=")
                If String.Equals(l.Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return l.Substring(p + 1).Trim()
            End If
        Next
        Return CStr(defaultValue)
    End Function

End Module
