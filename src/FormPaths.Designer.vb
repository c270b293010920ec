<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPaths
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FolderBrowser1 = New System.Windows.Forms.FolderBrowserDialog
        Me.labelPathLoc01 = New System.Windows.Forms.Label
        Me.ButtonSearch_Package = New System.Windows.Forms.Button
        Me.Label_Package = New System.Windows.Forms.Label
        Me.LabelPathLoc02 = New System.Windows.Forms.Label
        Me.ButtonSearch_Custom = New System.Windows.Forms.Button
        Me.Label_custom = New System.Windows.Forms.Label
        Me.Button_closeFormPaths = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labelPathLoc01
        '
        Me.labelPathLoc01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelPathLoc01.Location = New System.Drawing.Point(12, 5)
        Me.labelPathLoc01.Name = "labelPathLoc01"
        Me.labelPathLoc01.Size = New System.Drawing.Size(294, 45)
        Me.labelPathLoc01.TabIndex = 0
        Me.labelPathLoc01.Text = "FENVEREX needs to know where your folder OrganInstallationPackages is."
        '
        'ButtonSearch_Package
        '
        Me.ButtonSearch_Package.Location = New System.Drawing.Point(312, 12)
        Me.ButtonSearch_Package.Name = "ButtonSearch_Package"
        Me.ButtonSearch_Package.Size = New System.Drawing.Size(198, 26)
        Me.ButtonSearch_Package.TabIndex = 1
        Me.ButtonSearch_Package.Text = "Search OrganinstallationPackage"
        Me.ButtonSearch_Package.UseVisualStyleBackColor = True
        '
        'Label_Package
        '
        Me.Label_Package.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Package.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Package.Location = New System.Drawing.Point(12, 54)
        Me.Label_Package.Name = "Label_Package"
        Me.Label_Package.Size = New System.Drawing.Size(480, 70)
        Me.Label_Package.TabIndex = 2
        '
        'LabelPathLoc02
        '
        Me.LabelPathLoc02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPathLoc02.Location = New System.Drawing.Point(12, 135)
        Me.LabelPathLoc02.Name = "LabelPathLoc02"
        Me.LabelPathLoc02.Size = New System.Drawing.Size(294, 49)
        Me.LabelPathLoc02.TabIndex = 3
        Me.LabelPathLoc02.Text = "FENVEREX needs to know where your folder CustomOrganDefinitions is."
        '
        'ButtonSearch_Custom
        '
        Me.ButtonSearch_Custom.Location = New System.Drawing.Point(312, 139)
        Me.ButtonSearch_Custom.Name = "ButtonSearch_Custom"
        Me.ButtonSearch_Custom.Size = New System.Drawing.Size(198, 26)
        Me.ButtonSearch_Custom.TabIndex = 4
        Me.ButtonSearch_Custom.Text = "Search CustomOrganDefinitions"
        Me.ButtonSearch_Custom.UseVisualStyleBackColor = True
        '
        'Label_custom
        '
        Me.Label_custom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_custom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_custom.Location = New System.Drawing.Point(12, 188)
        Me.Label_custom.Name = "Label_custom"
        Me.Label_custom.Size = New System.Drawing.Size(480, 73)
        Me.Label_custom.TabIndex = 5
        '
        'Button_closeFormPaths
        '
        Me.Button_closeFormPaths.BackColor = System.Drawing.Color.IndianRed
        Me.Button_closeFormPaths.Location = New System.Drawing.Point(320, 268)
        Me.Button_closeFormPaths.Name = "Button_closeFormPaths"
        Me.Button_closeFormPaths.Size = New System.Drawing.Size(190, 22)
        Me.Button_closeFormPaths.TabIndex = 6
        Me.Button_closeFormPaths.Text = "Don't Close the Window"
        Me.Button_closeFormPaths.UseVisualStyleBackColor = False
        '
        'FormPaths
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 291)
        Me.Controls.Add(Me.Button_closeFormPaths)
        Me.Controls.Add(Me.Label_custom)
        Me.Controls.Add(Me.ButtonSearch_Custom)
        Me.Controls.Add(Me.LabelPathLoc02)
        Me.Controls.Add(Me.Label_Package)
        Me.Controls.Add(Me.ButtonSearch_Package)
        Me.Controls.Add(Me.labelPathLoc01)
        Me.Name = "FormPaths"
        Me.Text = "PATHS LOCATION"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowser1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents labelPathLoc01 As System.Windows.Forms.Label
    Friend WithEvents ButtonSearch_Package As System.Windows.Forms.Button
    Friend WithEvents Label_Package As System.Windows.Forms.Label
    Friend WithEvents LabelPathLoc02 As System.Windows.Forms.Label
    Friend WithEvents ButtonSearch_Custom As System.Windows.Forms.Button
    Friend WithEvents Label_custom As System.Windows.Forms.Label
    Friend WithEvents Button_closeFormPaths As System.Windows.Forms.Button

End Class
