Public Class FormPattern
    Private Sub Button_AddThisSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddThisSet.Click
        ' Two-digit padding: counter 3 gives [required03]; from 100 the number widens to three
        ' digits.
        iniRTB.Text += "[required" + Format(FormMain.iSetCounter, "00") + "]" + vbLf
        ' Box text goes in unchecked; an empty box yields an empty value.
        iniRTB.Text += "PackageID=" + TextBox_iPackageID.Text + vbLf
        iniRTB.Text += "Name=" + TextBox_iName.Text + vbLf
        iniRTB.Text += "ShortName=" + TextBox_iShortName.Text + vbLf
        iniRTB.Text += "SupplierID=" + TextBox_iSupplierID.Text + vbLf
        iniRTB.Text += "SupplierName=" + TextBox_iSupplierName.Text + vbLf
        iniRTB.Text += "MinimumVersion=" + TextBox_iVersion.Text + vbLf
        iniRTB.Text += vbLf
        ' Incremented only after the section is written, so the next click gets the next number.
        FormMain.iSetCounter += 1
    End Sub

    Private Sub ButtonSelectSampleSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectSampleSet.Click
        browse_samplesets()
    End Sub


    Private Sub Button_SelectRank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SelectRank.Click
        browse_ranks()
    End Sub

    Private Sub Button_AddThisRank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddThisRank.Click
        ' Same form as the sets: counter 0 gives [RANK_00], the first section the pattern loader
        ' reads. rankNumber counts from 1, as LabelRankNbr shows it.
        iniRTB.Text += "[RANK_" + Format(FormMain.iRankCounter, "00") + "]" + vbLf
        iniRTB.Text += "sampleSet=" + TextBox_iSampleSet.Text + vbLf
        iniRTB.Text += "sampleFolder=" + TextBox_iFolder.Text + vbLf
        iniRTB.Text += "rankNumber=" + CStr(FormMain.iRankCounter + 1) + vbLf
        iniRTB.Text += "rankName=" + TextBox_iRankName.Text + vbLf
        iniRTB.Text += vbLf
        FormMain.iRankCounter += 1
    End Sub

    ''' <summary>
    ''' Lets the user pick a sample-set folder, starting in prefSampleSetFolder. Its six-digit name
    ''' is the package ID, e.g. 001154 gives 1154.
    ''' </summary>
    Private Sub browse_samplesets()
        With FormMain.FolderBrowserSampleSet
            .Description = "Select a sample set (six-digit folder)"
            .ShowNewFolderButton = False
            .SelectedPath = FormMain.prefSampleSetFolder
            If .ShowDialog() = DialogResult.OK Then
                Dim setName As String = Path.GetFileName(.SelectedPath)
                If setName.Length = 6 And IsNumeric(setName) Then
                    FormMain.iSetFolder = .SelectedPath
                    TextBox_iPackageID.Text = CStr(Val(setName))
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lets the user pick a rank folder inside a sample set. The nearest six-digit folder above it
    ''' is the sample set; the rest of the path, joined with "/", is the rank folder, whose last
    ''' name is offered as displayed name.
    ''' </summary>
    Private Sub browse_ranks()
        With FormMain.FolderBrowserSampleSet
            .Description = "Select a rank folder inside a sample set"
            .ShowNewFolderButton = False
            If FormMain.iSetFolder <> "" Then .SelectedPath = FormMain.iSetFolder Else .SelectedPath = FormMain.prefSampleSetFolder
            If .ShowDialog() = DialogResult.OK Then
                Dim rankDir As New DirectoryInfo(.SelectedPath)
                Dim setDir As DirectoryInfo = rankDir
                Dim folder As String = ""
                Do Until setDir Is Nothing OrElse (setDir.Name.Length = 6 And IsNumeric(setDir.Name))
                    If folder = "" Then folder = setDir.Name Else folder = setDir.Name & "/" & folder
                    setDir = setDir.Parent
                Loop
                ' Nothing is filled when the folder is not inside a sample set.
                If setDir Is Nothing Or folder = "" Then Exit Sub
                FormMain.iRankFolder = rankDir.FullName
                FormMain.iFolder = folder
                TextBox_iSampleSet.Text = CStr(Val(setDir.Name))
                TextBox_iFolder.Text = folder
                TextBox_iRankName.Text = rankDir.Name
                LabelRankNbr.Text = "Rank N° " & CStr(FormMain.iRankCounter + 1)
            End If
        End With
    End Sub


End Class
