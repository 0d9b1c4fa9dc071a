<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrors
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TxtErrors As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtErrors = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'TxtErrors
        '
        Me.TxtErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtErrors.Location = New System.Drawing.Point(0, 0)
        Me.TxtErrors.Multiline = True
        Me.TxtErrors.Name = "txtErrors"
        Me.TxtErrors.ReadOnly = True
        Me.TxtErrors.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtErrors.Size = New System.Drawing.Size(349, 203)
        Me.TxtErrors.TabIndex = 0
        Me.TxtErrors.WordWrap = False
        '
        'frmErrors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 203)
        Me.Controls.Add(Me.TxtErrors)
        Me.Name = "frmErrors"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Errors"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
