''' <summary>
''' Keeps one error window alive for reuse: closing only hides it, and each load or show recentres
''' it on its parent. ResizeBegin records the size and whether the window sat near the screen
''' centre, and ResizeEnd reads those two fields to recentre a resized, centred window before
''' pulling it back inside the working area.
''' </summary>
Public Class frmErrors

    Private oldSize As Size
    Private origWin As Boolean

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmErrors_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        oldSize = Me.Size
        origWin = False
        ' Near centre means within 50 pixels either way horizontally, and 23 above to 33 below
        ' vertically; with a 1920-wide area and an 800-wide form, any Left from 510 to 610
        ' qualifies.
        If Me.Left >= (My.Computer.Screen.WorkingArea.Width - Me.Width) * 0.5 - 50 And Me.Left <= (My.Computer.Screen.WorkingArea.Width - Me.Width) * 0.5 + 50 And Me.Top >= (My.Computer.Screen.WorkingArea.Height - Me.Height) * 0.5 - 23 And Me.Top <= (My.Computer.Screen.WorkingArea.Height - Me.Height) * 0.5 + 33 Then
            origWin = True
        End If
    End Sub

    Private Sub frmErrors_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        If oldSize <> Me.Size Then
            If origWin = True Then
                CenterToScreen()
            End If
        End If
        CheckFormLocation()
    End Sub

    Private Sub CheckFormLocation()
        If Me.Left + Width > My.Computer.Screen.WorkingArea.Width Then Left = My.Computer.Screen.WorkingArea.Width - Width
        If Top + Height > My.Computer.Screen.WorkingArea.Height Then Top = My.Computer.Screen.WorkingArea.Height - Height
        If Me.Left < My.Computer.Screen.WorkingArea.Left Then Me.Left = My.Computer.Screen.WorkingArea.Left
        If Me.Top < My.Computer.Screen.WorkingArea.Top Then Me.Top = My.Computer.Screen.WorkingArea.Top
    End Sub

    Private Sub frmErrors_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToParent()
    End Sub

    Private Sub frmErrors_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the instance and its contents, and the next show recentres it through
        ' VisibleChanged.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmErrors_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then Me.CenterToParent()
    End Sub
End Class
