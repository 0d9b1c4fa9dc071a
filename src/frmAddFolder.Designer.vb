<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddFolder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.BtnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtFolder = New System.Windows.Forms.TextBox
        Me.BtnSelectFolder = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.TxtFilePattern = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChkIncludeSubfolders = New System.Windows.Forms.CheckBox
        Me.DlgFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.LblStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(352, 93)
        Me.BtnClose.Name = "btnClose"
        Me.BtnClose.Size = New System.Drawing.Size(80, 28)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Folder:"
        '
        'TxtFolder
        '
        Me.TxtFolder.Location = New System.Drawing.Point(15, 23)
        Me.TxtFolder.Name = "txtFolder"
        Me.TxtFolder.Size = New System.Drawing.Size(385, 20)
        Me.TxtFolder.TabIndex = 2
        '
        'BtnSelectFolder
        '
        Me.BtnSelectFolder.Image = Global.Icons.OpenHS
        Me.BtnSelectFolder.Location = New System.Drawing.Point(406, 21)
        Me.BtnSelectFolder.Name = "btnSelectFolder"
        Me.BtnSelectFolder.Size = New System.Drawing.Size(26, 24)
        Me.BtnSelectFolder.TabIndex = 3
        Me.BtnSelectFolder.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Location = New System.Drawing.Point(266, 93)
        Me.BtnAdd.Name = "btnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(80, 28)
        Me.BtnAdd.TabIndex = 4
        Me.BtnAdd.Text = "Add files"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'TxtFilePattern
        '
        Me.TxtFilePattern.Location = New System.Drawing.Point(15, 60)
        Me.TxtFilePattern.Name = "txtFilePattern"
        Me.TxtFilePattern.Size = New System.Drawing.Size(251, 20)
        Me.TxtFilePattern.TabIndex = 6
        Me.TxtFilePattern.Text = "*.config"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "File pattern:"
        '
        'ChkIncludeSubfolders
        '
        Me.ChkIncludeSubfolders.AutoSize = True
        Me.ChkIncludeSubfolders.Location = New System.Drawing.Point(290, 62)
        Me.ChkIncludeSubfolders.Name = "chkIncludeSubfolders"
        Me.ChkIncludeSubfolders.Size = New System.Drawing.Size(115, 17)
        Me.ChkIncludeSubfolders.TabIndex = 7
        Me.ChkIncludeSubfolders.Text = "Include subfolders"
        Me.ChkIncludeSubfolders.UseVisualStyleBackColor = True
        '
        'DlgFolder
        '
        Me.DlgFolder.Description = "Select folder"
        Me.DlgFolder.ShowNewFolderButton = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.Location = New System.Drawing.Point(12, 101)
        Me.LblStatus.Name = "lblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(129, 13)
        Me.LblStatus.TabIndex = 8
        Me.LblStatus.Text = "Please wait, searching...."
        Me.LblStatus.Visible = False
        '
        'frmAddFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 133)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.ChkIncludeSubfolders)
        Me.Controls.Add(Me.TxtFilePattern)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnSelectFolder)
        Me.Controls.Add(Me.TxtFolder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddFolder"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add folder to file collection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFolder As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelectFolder As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtFilePattern As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkIncludeSubfolders As System.Windows.Forms.CheckBox
    Friend WithEvents DlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents LblStatus As System.Windows.Forms.Label
End Class
