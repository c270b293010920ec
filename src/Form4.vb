Public Class Form4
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


End Class
