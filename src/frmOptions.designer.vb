<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDefaultClickDescription = New System.Windows.Forms.Label
        Me.cmbDefaultClickAction = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkIgnoreFileExtensions = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstFileExtensions = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.btnAddFileExtension = New System.Windows.Forms.Button
        Me.txtFileExtension = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDefaultClickDescription)
        Me.GroupBox1.Controls.Add(Me.cmbDefaultClickAction)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(255, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "List Item Selection"
        '
        'lblDefaultClickDescription
        '
        Me.lblDefaultClickDescription.Location = New System.Drawing.Point(6, 37)
        Me.lblDefaultClickDescription.Name = "lblDefaultClickDescription"
        Me.lblDefaultClickDescription.Size = New System.Drawing.Size(243, 56)
        Me.lblDefaultClickDescription.TabIndex = 2
        Me.lblDefaultClickDescription.Text = "Label2"
        '
        'cmbDefaultClickAction
        '
        Me.cmbDefaultClickAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefaultClickAction.FormattingEnabled = True
        Me.cmbDefaultClickAction.Items.AddRange(New Object() {"Select Rows", "Toggle Row", "Check Rows"})
        Me.cmbDefaultClickAction.Location = New System.Drawing.Point(115, 13)
        Me.cmbDefaultClickAction.Name = "cmbDefaultClickAction"
        Me.cmbDefaultClickAction.Size = New System.Drawing.Size(134, 21)
        Me.cmbDefaultClickAction.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Default Click Action:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(112, 246)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(198, 246)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(278, 231)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.chkIgnoreFileExtensions)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(270, 205)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Task List Options"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 171)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(255, 38)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Note: This list can be sorted by clicking on the column header"
        '
        'chkIgnoreFileExtensions
        '
        Me.chkIgnoreFileExtensions.AutoSize = True
        Me.chkIgnoreFileExtensions.ForeColor = System.Drawing.Color.Blue
        Me.chkIgnoreFileExtensions.Location = New System.Drawing.Point(12, 5)
        Me.chkIgnoreFileExtensions.Name = "chkIgnoreFileExtensions"
        Me.chkIgnoreFileExtensions.Size = New System.Drawing.Size(132, 17)
        Me.chkIgnoreFileExtensions.TabIndex = 1
        Me.chkIgnoreFileExtensions.Text = "Ignore File Extensions"
        Me.chkIgnoreFileExtensions.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstFileExtensions)
        Me.GroupBox2.Controls.Add(Me.btnAddFileExtension)
        Me.GroupBox2.Controls.Add(Me.txtFileExtension)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 3, 6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(255, 159)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ignore Files with the following extensions:"
        '
        'lstFileExtensions
        '
        Me.lstFileExtensions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstFileExtensions.FullRowSelect = True
        Me.lstFileExtensions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstFileExtensions.HideSelection = False
        Me.lstFileExtensions.LabelEdit = True
        Me.lstFileExtensions.Location = New System.Drawing.Point(5, 50)
        Me.lstFileExtensions.Name = "lstFileExtensions"
        Me.lstFileExtensions.ShowItemToolTips = True
        Me.lstFileExtensions.Size = New System.Drawing.Size(243, 103)
        Me.lstFileExtensions.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstFileExtensions.TabIndex = 4
        Me.lstFileExtensions.UseCompatibleStateImageBehavior = False
        Me.lstFileExtensions.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File Extension"
        Me.ColumnHeader1.Width = 220
        '
        'btnAddFileExtension
        '
        Me.btnAddFileExtension.Image = Icons.delete
        Me.btnAddFileExtension.Location = New System.Drawing.Point(196, 22)
        Me.btnAddFileExtension.Name = "btnAddFileExtension"
        Me.btnAddFileExtension.Size = New System.Drawing.Size(52, 24)
        Me.btnAddFileExtension.TabIndex = 3
        Me.btnAddFileExtension.Text = "Add"
        Me.btnAddFileExtension.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddFileExtension.UseVisualStyleBackColor = True
        '
        'txtFileExtension
        '
        Me.txtFileExtension.Location = New System.Drawing.Point(5, 24)
        Me.txtFileExtension.Name = "txtFileExtension"
        Me.txtFileExtension.Size = New System.Drawing.Size(187, 20)
        Me.txtFileExtension.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(270, 205)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "List Item Selection"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(290, 286)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDefaultClickDescription As System.Windows.Forms.Label
    Friend WithEvents cmbDefaultClickAction As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddFileExtension As System.Windows.Forms.Button
    Friend WithEvents txtFileExtension As System.Windows.Forms.TextBox
    Friend WithEvents lstFileExtensions As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkIgnoreFileExtensions As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
