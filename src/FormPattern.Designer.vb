<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPattern
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelCOD = New System.Windows.Forms.Panel
        Me.iniRTB = New System.Windows.Forms.RichTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox_iRankName = New System.Windows.Forms.TextBox
        Me.TextBox_iFolder = New System.Windows.Forms.TextBox
        Me.TextBox_iSampleSet = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LabelRankNbr = New System.Windows.Forms.Label
        Me.Button_AddThisRank = New System.Windows.Forms.Button
        Me.Button_SelectRank = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button_AddThisSet = New System.Windows.Forms.Button
        Me.ButtonSelectSampleSet = New System.Windows.Forms.Button
        Me.TextBox_iPackageID = New System.Windows.Forms.TextBox
        Me.TextBox_iSupplierID = New System.Windows.Forms.TextBox
        Me.TextBox_iShortName = New System.Windows.Forms.TextBox
        Me.TextBox_iSupplierName = New System.Windows.Forms.TextBox
        Me.TextBox_iName = New System.Windows.Forms.TextBox
        Me.TextBox_iVersion = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PanelCOD.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelCOD
        '
        Me.PanelCOD.BackColor = System.Drawing.Color.DarkGray
        Me.PanelCOD.Controls.Add(Me.iniRTB)
        Me.PanelCOD.Controls.Add(Me.GroupBox2)
        Me.PanelCOD.Controls.Add(Me.GroupBox1)
        Me.PanelCOD.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCOD.Location = New System.Drawing.Point(0, 0)
        Me.PanelCOD.Name = "PanelCOD"
        Me.PanelCOD.Size = New System.Drawing.Size(1016, 364)
        Me.PanelCOD.TabIndex = 12
        '
        'iniRTB
        '
        Me.iniRTB.BackColor = System.Drawing.Color.Khaki
        Me.iniRTB.Location = New System.Drawing.Point(740, 25)
        Me.iniRTB.Name = "iniRTB"
        Me.iniRTB.Size = New System.Drawing.Size(262, 269)
        Me.iniRTB.TabIndex = 15
        Me.iniRTB.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_iRankName)
        Me.GroupBox2.Controls.Add(Me.TextBox_iFolder)
        Me.GroupBox2.Controls.Add(Me.TextBox_iSampleSet)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.LabelRankNbr)
        Me.GroupBox2.Controls.Add(Me.Button_AddThisRank)
        Me.GroupBox2.Controls.Add(Me.Button_SelectRank)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(725, 206)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "RANK"
        '
        'TextBox_iRankName
        '
        Me.TextBox_iRankName.Location = New System.Drawing.Point(281, 54)
        Me.TextBox_iRankName.Name = "TextBox_iRankName"
        Me.TextBox_iRankName.Size = New System.Drawing.Size(148, 20)
        Me.TextBox_iRankName.TabIndex = 22
        '
        'TextBox_iFolder
        '
        Me.TextBox_iFolder.Location = New System.Drawing.Point(224, 23)
        Me.TextBox_iFolder.Name = "TextBox_iFolder"
        Me.TextBox_iFolder.Size = New System.Drawing.Size(332, 20)
        Me.TextBox_iFolder.TabIndex = 21
        '
        'TextBox_iSampleSet
        '
        Me.TextBox_iSampleSet.Location = New System.Drawing.Point(99, 24)
        Me.TextBox_iSampleSet.Name = "TextBox_iSampleSet"
        Me.TextBox_iSampleSet.Size = New System.Drawing.Size(63, 20)
        Me.TextBox_iSampleSet.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(181, 57)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 13)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "Displayed Name"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(181, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Folder"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Sample Set"
        '
        'LabelRankNbr
        '
        Me.LabelRankNbr.BackColor = System.Drawing.Color.Gray
        Me.LabelRankNbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRankNbr.ForeColor = System.Drawing.Color.White
        Me.LabelRankNbr.Location = New System.Drawing.Point(577, 15)
        Me.LabelRankNbr.Name = "LabelRankNbr"
        Me.LabelRankNbr.Size = New System.Drawing.Size(128, 28)
        Me.LabelRankNbr.TabIndex = 16
        Me.LabelRankNbr.Text = "Rank N°"
        Me.LabelRankNbr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_AddThisRank
        '
        Me.Button_AddThisRank.BackColor = System.Drawing.Color.BurlyWood
        Me.Button_AddThisRank.Location = New System.Drawing.Point(580, 81)
        Me.Button_AddThisRank.Name = "Button_AddThisRank"
        Me.Button_AddThisRank.Size = New System.Drawing.Size(125, 22)
        Me.Button_AddThisRank.TabIndex = 15
        Me.Button_AddThisRank.Text = "Add this Rank to ini file"
        Me.Button_AddThisRank.UseVisualStyleBackColor = False
        '
        'Button_SelectRank
        '
        Me.Button_SelectRank.BackColor = System.Drawing.Color.BurlyWood
        Me.Button_SelectRank.Location = New System.Drawing.Point(580, 52)
        Me.Button_SelectRank.Name = "Button_SelectRank"
        Me.Button_SelectRank.Size = New System.Drawing.Size(125, 22)
        Me.Button_SelectRank.TabIndex = 14
        Me.Button_SelectRank.Text = "Select a Rank"
        Me.Button_SelectRank.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_AddThisSet)
        Me.GroupBox1.Controls.Add(Me.ButtonSelectSampleSet)
        Me.GroupBox1.Controls.Add(Me.TextBox_iPackageID)
        Me.GroupBox1.Controls.Add(Me.TextBox_iSupplierID)
        Me.GroupBox1.Controls.Add(Me.TextBox_iShortName)
        Me.GroupBox1.Controls.Add(Me.TextBox_iSupplierName)
        Me.GroupBox1.Controls.Add(Me.TextBox_iName)
        Me.GroupBox1.Controls.Add(Me.TextBox_iVersion)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(725, 125)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "REQUIRED INSTALLATION PACKAGE"
        '
        'Button_AddThisSet
        '
        Me.Button_AddThisSet.BackColor = System.Drawing.Color.PowderBlue
        Me.Button_AddThisSet.Location = New System.Drawing.Point(580, 58)
        Me.Button_AddThisSet.Name = "Button_AddThisSet"
        Me.Button_AddThisSet.Size = New System.Drawing.Size(125, 25)
        Me.Button_AddThisSet.TabIndex = 14
        Me.Button_AddThisSet.Text = "Add this Set to Ini file"
        Me.Button_AddThisSet.UseVisualStyleBackColor = False
        '
        'ButtonSelectSampleSet
        '
        Me.ButtonSelectSampleSet.BackColor = System.Drawing.Color.PowderBlue
        Me.ButtonSelectSampleSet.Location = New System.Drawing.Point(580, 23)
        Me.ButtonSelectSampleSet.Name = "ButtonSelectSampleSet"
        Me.ButtonSelectSampleSet.Size = New System.Drawing.Size(125, 25)
        Me.ButtonSelectSampleSet.TabIndex = 13
        Me.ButtonSelectSampleSet.Text = "Select a Sample-Set"
        Me.ButtonSelectSampleSet.UseVisualStyleBackColor = False
        '
        'TextBox_iPackageID
        '
        Me.TextBox_iPackageID.Location = New System.Drawing.Point(101, 24)
        Me.TextBox_iPackageID.Name = "TextBox_iPackageID"
        Me.TextBox_iPackageID.Size = New System.Drawing.Size(63, 20)
        Me.TextBox_iPackageID.TabIndex = 12
        '
        'TextBox_iSupplierID
        '
        Me.TextBox_iSupplierID.Location = New System.Drawing.Point(99, 79)
        Me.TextBox_iSupplierID.Name = "TextBox_iSupplierID"
        Me.TextBox_iSupplierID.Size = New System.Drawing.Size(63, 20)
        Me.TextBox_iSupplierID.TabIndex = 11
        '
        'TextBox_iShortName
        '
        Me.TextBox_iShortName.Location = New System.Drawing.Point(282, 52)
        Me.TextBox_iShortName.Name = "TextBox_iShortName"
        Me.TextBox_iShortName.Size = New System.Drawing.Size(274, 20)
        Me.TextBox_iShortName.TabIndex = 10
        '
        'TextBox_iSupplierName
        '
        Me.TextBox_iSupplierName.Location = New System.Drawing.Point(282, 77)
        Me.TextBox_iSupplierName.Name = "TextBox_iSupplierName"
        Me.TextBox_iSupplierName.Size = New System.Drawing.Size(273, 20)
        Me.TextBox_iSupplierName.TabIndex = 9
        '
        'TextBox_iName
        '
        Me.TextBox_iName.Location = New System.Drawing.Point(224, 24)
        Me.TextBox_iName.Name = "TextBox_iName"
        Me.TextBox_iName.Size = New System.Drawing.Size(332, 20)
        Me.TextBox_iName.TabIndex = 8
        '
        'TextBox_iVersion
        '
        Me.TextBox_iVersion.Location = New System.Drawing.Point(101, 53)
        Me.TextBox_iVersion.Name = "TextBox_iVersion"
        Me.TextBox_iVersion.Size = New System.Drawing.Size(63, 20)
        Me.TextBox_iVersion.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Minimum Version"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(184, 82)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Supplier Name"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Supplier ID"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(184, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "ShortName"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(184, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Package ID"
        '
        'FormPattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 336)
        Me.Controls.Add(Me.PanelCOD)
        Me.Name = "FormPattern"
        Me.Text = "CREATE A PATTERN"
        Me.PanelCOD.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelCOD As System.Windows.Forms.Panel
    Friend WithEvents iniRTB As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_iRankName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_iFolder As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_iSampleSet As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabelRankNbr As System.Windows.Forms.Label
    Friend WithEvents Button_AddThisRank As System.Windows.Forms.Button
    Friend WithEvents Button_SelectRank As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_AddThisSet As System.Windows.Forms.Button
    Friend WithEvents ButtonSelectSampleSet As System.Windows.Forms.Button
    Friend WithEvents TextBox_iPackageID As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_iSupplierID As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_iShortName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_iSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_iName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_iVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
