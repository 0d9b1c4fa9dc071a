''' <summary>
''' Lets the user choose a folder and file pattern, checks them, then bulk-adds the matching files
''' through frmMain and saves the choices as settings. The checks run in order: the folder must
''' exist, the pattern must not end in an ignored extension, and the user must confirm. Any failed
''' check returns before anything changes. AppGlobals.Counter is reset before the add and reported
''' with the count that frmMain.AddFolder returns.
''' </summary>
Public Class frmAddFolder

    Private Sub btnSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectFolder.Click
        Dim OK As Boolean

        ' Seed the dialog with the typed path only when it exists.
        If System.IO.Directory.Exists(Me.TxtFolder.Text) Then
            Me.DlgFolder.SelectedPath = Me.TxtFolder.Text
        End If

        OK = (Me.DlgFolder.ShowDialog = Windows.Forms.DialogResult.OK)

        ' Cancelling the dialog leaves the typed path untouched.
        If OK Then
            Me.TxtFolder.Text = Me.DlgFolder.SelectedPath
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim OK As Boolean
        Dim i As Integer
        Dim NumberOfFilesAdded As Integer
        Dim SearchOption As System.IO.SearchOption

        ' Here OK means the folder is missing; the flag is reused below with other meanings.
        OK = Not System.IO.Directory.Exists(Me.TxtFolder.Text)

        If OK Then
            MsgBox("Folder does not exists.", MsgBoxStyle.Exclamation, "Folder does not exists")

            Me.TxtFolder.SelectAll()
            Me.TxtFolder.Focus()

            Return
        End If

        ' A pattern is refused when its lowercased text ends with a dot plus any IgnoredExtensions
        ' entry, e.g. "*.exe" against "exe".
        For i = 0 To AppGlobals.IgnoredExtensions.Length - 1
            OK = Me.TxtFilePattern.Text.ToLower.EndsWith("." & AppGlobals.IgnoredExtensions(i))

            If OK Then
                MsgBox("File extension not allowed", MsgBoxStyle.Exclamation, "Folder does not exists")

                Me.TxtFilePattern.SelectAll()
                Me.TxtFilePattern.Focus()

                Return
            End If
        Next

        ' OK is True when the user answers No, which aborts the add.
        OK = (MsgBox("Are you sure, will add alot of files?" & vbCrLf _
                   & "Only use this with file pattern with known extension, like XML, VB or CONFIG" & vbCrLf _
                   & "You don't want to replace content in EXE or DLL files, right?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirmation please") = MsgBoxResult.No)

        If OK Then Return

        Me.Cursor = Cursors.WaitCursor

        ' Searches only the top folder by default; the checkbox widens it to all subfolders.
        SearchOption = System.IO.SearchOption.TopDirectoryOnly

        If Me.ChkIncludeSubfolders.Checked Then SearchOption = System.IO.SearchOption.AllDirectories

        Me.LblStatus.Visible = True
        ' Refresh paints the status label now, because the add below runs on the UI thread and
        ' blocks painting.
        Me.LblStatus.Refresh()

        Try
            ' Reset so the reported total counts only this run.
            AppGlobals.Counter = 0

            NumberOfFilesAdded = frmMain.AddFolder(Me.TxtFolder.Text, Me.TxtFilePattern.Text, SearchOption)

            frmMain.UpdateFileCount()

            ' Settings are saved only when the add and the count update succeed; an exception
            ' skips them.
            AppGlobals.Settings.SaveOption(AppSettings.Name.AddFolder_LastFolder, Me.TxtFolder.Text)
            AppGlobals.Settings.SaveOption(AppSettings.Name.AddFolder_FilePattern, Me.TxtFilePattern.Text)
            AppGlobals.Settings.SaveOption(AppSettings.Name.AddFolder_IncludeSubFolders, Me.ChkIncludeSubfolders.Checked)

            MsgBox(Format(NumberOfFilesAdded, "0") & " files was added." & vbCrLf _
                          & Format(AppGlobals.Counter, "0") & " files in total was found." _
                          , MsgBoxStyle.Information, "Folder and files added")
        Catch ex As Exception
            MsgBox("Error: " & ex.Message & vbCrLf, MsgBoxStyle.Critical)

        End Try

        ' Runs after success or a caught error, so the label and cursor are always restored.
        Me.LblStatus.Visible = False
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Closes without adding anything.
        Me.Close()
    End Sub

End Class
