<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CompanyNameLabel = New System.Windows.Forms.Label
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.ProductNameLabel = New System.Windows.Forms.Label
        Me.SeparatorLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.IconBox = New System.Windows.Forms.PictureBox
        Me.ReadMeLabel = New System.Windows.Forms.Label
        Me.VersionHistoryLabel = New System.Windows.Forms.Label
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CompanyNameLabel
        '
        Me.CompanyNameLabel.AutoSize = True
        Me.CompanyNameLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CompanyNameLabel.ForeColor = System.Drawing.Color.Blue
        Me.CompanyNameLabel.Location = New System.Drawing.Point(12, 60)
        Me.CompanyNameLabel.Name = "lblCompanyName"
        Me.CompanyNameLabel.Size = New System.Drawing.Size(115, 13)
        Me.CompanyNameLabel.TabIndex = 12
        Me.CompanyNameLabel.Text = "Alphaleonis Software"
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.Location = New System.Drawing.Point(12, 43)
        Me.CopyrightLabel.Name = "lblCopyright"
        Me.CopyrightLabel.Size = New System.Drawing.Size(51, 13)
        Me.CopyrightLabel.TabIndex = 11
        Me.CopyrightLabel.Text = "Copyright"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Location = New System.Drawing.Point(12, 26)
        Me.VersionLabel.Name = "lblVersion"
        Me.VersionLabel.Size = New System.Drawing.Size(42, 13)
        Me.VersionLabel.TabIndex = 10
        Me.VersionLabel.Text = "Version"
        '
        'ProductNameLabel
        '
        Me.ProductNameLabel.AutoSize = True
        Me.ProductNameLabel.Location = New System.Drawing.Point(12, 9)
        Me.ProductNameLabel.Name = "lblProductName"
        Me.ProductNameLabel.Size = New System.Drawing.Size(75, 13)
        Me.ProductNameLabel.TabIndex = 9
        Me.ProductNameLabel.Text = "ProductName"
        '
        'SeparatorLabel
        '
        Me.SeparatorLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeparatorLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SeparatorLabel.Location = New System.Drawing.Point(12, 80)
        Me.SeparatorLabel.Name = "Label1"
        Me.SeparatorLabel.Size = New System.Drawing.Size(242, 2)
        Me.SeparatorLabel.TabIndex = 8
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OkButton.Location = New System.Drawing.Point(174, 91)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(80, 28)
        Me.OkButton.TabIndex = 7
        Me.OkButton.Text = "&OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'IconBox
        '
        Me.IconBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IconBox.Location = New System.Drawing.Point(189, 17)
        Me.IconBox.Name = "picBox"
        Me.IconBox.Size = New System.Drawing.Size(48, 48)
        Me.IconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.IconBox.TabIndex = 13
        Me.IconBox.TabStop = False
        '
        'ReadMeLabel
        '
        Me.ReadMeLabel.AutoSize = True
        Me.ReadMeLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReadMeLabel.ForeColor = System.Drawing.Color.Blue
        Me.ReadMeLabel.Location = New System.Drawing.Point(12, 91)
        Me.ReadMeLabel.Name = "lblReadMe"
        Me.ReadMeLabel.Size = New System.Drawing.Size(51, 13)
        Me.ReadMeLabel.TabIndex = 16
        Me.ReadMeLabel.Text = "Read Me"
        '
        'VersionHistoryLabel
        '
        Me.VersionHistoryLabel.AutoSize = True
        Me.VersionHistoryLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VersionHistoryLabel.ForeColor = System.Drawing.Color.Blue
        Me.VersionHistoryLabel.Location = New System.Drawing.Point(12, 106)
        Me.VersionHistoryLabel.Name = "lblVersionHistory"
        Me.VersionHistoryLabel.Size = New System.Drawing.Size(77, 13)
        Me.VersionHistoryLabel.TabIndex = 17
        Me.VersionHistoryLabel.Text = "Version History"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 131)
        Me.Controls.Add(Me.VersionHistoryLabel)
        Me.Controls.Add(Me.ReadMeLabel)
        Me.Controls.Add(Me.IconBox)
        Me.Controls.Add(Me.CompanyNameLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.ProductNameLabel)
        Me.Controls.Add(Me.SeparatorLabel)
        Me.Controls.Add(Me.OkButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CompanyNameLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents ProductNameLabel As System.Windows.Forms.Label
    Friend WithEvents SeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents IconBox As System.Windows.Forms.PictureBox
    Friend WithEvents ReadMeLabel As System.Windows.Forms.Label
    Friend WithEvents VersionHistoryLabel As System.Windows.Forms.Label

End Class
