' Fills an About dialog from the assembly's metadata when it loads, and lets its labels open a web
' page or text files beside the executable through the shell. Loading hides the ReadMe and version
' history labels when their files are absent. Each click handler shows a wait cursor, reports any
' failure in a message box, then restores the default cursor.
Imports System.IO

Public Class frmAbout

#Region " Private methods "

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not My.Application.Info.Title = String.Empty Then
            Me.Text = String.Format("About {0}", My.Application.Info.Title)
        Else
            ' Drops everything after the last dot, so an assembly named "My.Tool" gives "About
            ' My".
            Me.Text = String.Format("About {0}", Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        End If
        Me.ProductNameLabel.Text = My.Application.Info.ProductName
        Me.VersionLabel.Text = String.Format("Version {0}", My.Application.Info.Version.ToString())
        Me.CopyrightLabel.Text = My.Application.Info.Copyright

        ' Checked only at load, so a file added later shows no label until the form loads again.
        Me.ReadMeLabel.Visible = My.Computer.FileSystem.FileExists(Application.StartupPath & "\ReadMe.txt")
        Me.VersionHistoryLabel.Visible = My.Computer.FileSystem.FileExists(Application.StartupPath & "\Version history.txt")
    End Sub

    Private Sub lblCompanyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyNameLabel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Process.Start("http://www.alphaleonis.com")
        Catch ex As Exception
            MsgBox("Could not open the default web browser: " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Placed after the Try block so the cursor resets whether or not the start failed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblReadMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadMeLabel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The shell opens the file with whatever program is associated with its extension.
            Process.Start(Application.StartupPath & "\ReadMe.txt")
        Catch ex As Exception
            MsgBox("Could not load ReadMe.txt: " & ex.Message, MsgBoxStyle.Critical)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblVersionHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionHistoryLabel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Process.Start(Application.StartupPath & "\Version history.txt")
        Catch ex As Exception
            MsgBox("Could not load Version history.txt: " & ex.Message, MsgBoxStyle.Critical)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
