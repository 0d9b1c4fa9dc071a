Imports System.ComponentModel
Imports System.IO
Imports System.Net

''' <summary>
''' All members are Shared, so the process has one worker, one dialog and one set of results, which
''' the worker writes into Title, DownloadLink and LatestVersion for the completion handler.
''' </summary>
Public NotInheritable Class UpdateChecker
    Private Shared WithEvents bwUpdater As BackgroundWorker = New BackgroundWorker

    Private Shared WithEvents dlgSave As SaveFileDialog = New SaveFileDialog

    Private Shared Title As String
    Private Shared DownloadLink As String
    Private Shared LatestVersion As String
    Private Shared SavedTo As String

    ''' <summary>
    ''' A call while a check is still running is dropped, not queued; a SecondsWait of 0 or less
    ''' starts at once.
    ''' </summary>
    Public Shared Sub StartUpdateCheck(ByVal SecondsWait As Integer)
        If bwUpdater.IsBusy <> True Then
            bwUpdater.RunWorkerAsync(SecondsWait)
        End If
    End Sub

    Private Shared Sub bwUpdater_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bwUpdater.DoWork
        ' The two base addresses are tried in order, the second only when the first fails or
        ' serves a file for another title.
        Dim URLs() As String = {ResourceStrings.GetString(478750895), ResourceStrings.GetString(478750878)}

        If e.Argument > 0 Then
            Threading.Thread.Sleep(e.Argument * 1000)
        End If

        ' Loop until you find the file
        For Each URL As String In URLs
            Try
                URL = URL & My.Application.Info.Title.Replace(ResourceStrings.GetString(478750791), ResourceStrings.GetString(478750815)) & ResourceStrings.GetString(478750807)

                ' Read the app info file online
                Dim myRequest As WebRequest = WebRequest.Create(URL)
                Dim myResponse As WebResponse = myRequest.GetResponse
                Dim myResponseStream As Stream = myResponse.GetResponseStream
                Dim myResponseStreamReader As StreamReader = New StreamReader(myResponseStream)
                ' Title, download link and version must be the first three lines; a shorter file
                ' makes ReadLine return Nothing, Trim throws, and the next address is tried.
                Title = myResponseStreamReader.ReadLine.Trim
                DownloadLink = myResponseStreamReader.ReadLine.Trim
                LatestVersion = myResponseStreamReader.ReadLine.Trim
                myResponseStreamReader.Close()
                myResponseStream.Close()
                myResponse.Close()

                ' Check title
                If My.Application.Info.Title = Title Then
                    ' If new version, notify
                    If (My.Application.Info.Version.ToString(4) = LatestVersion) = False Then
                        e.Result = True
                    End If
                    Exit For
                End If

            Catch ex As Exception
                ' Most likly a 404 File not found - just try and next one in the list
            End Try
        Next
    End Sub

    Private Shared Sub bwUpdater_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bwUpdater.RunWorkerCompleted
        ' e.Result stays Nothing when no update was found, which converts to False.
        Dim OK As Boolean = e.Result

        If OK = True Then
            Beep()
            ' OK is reused: it becomes True when the user answers No, so False below means go
            ' ahead.
            OK = MsgBox(My.Application.Info.Title & ResourceStrings.GetString(478750764) & LatestVersion & ResourceStrings.GetString(478750779), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, ResourceStrings.GetString(478751215)) = MsgBoxResult.No

            If OK = False Then
                Dim SaveInPath As String

                Try
                    ' Try and save to app data folder
                    SaveInPath = My.Computer.FileSystem.GetParentPath(Settings.Opt(AppSettings.Name.Update_SaveFile))

                    OK = Directory.Exists(SaveInPath)
                    If OK = True Then
                        dlgSave.InitialDirectory = SaveInPath
                    End If
                Catch
                End Try

                dlgSave.FileName = My.Application.Info.Title & ResourceStrings.GetString(478751226)
                dlgSave.Filter = ResourceStrings.GetString(478751223)

                Try
                    OK = (dlgSave.ShowDialog = Windows.Forms.DialogResult.OK)

                    If OK = True Then
                        SavedTo = dlgSave.FileName
                        ' The chosen path is stored before downloading so the next prompt starts
                        ' in its folder.
                        Settings.SaveOption(AppSettings.Name.Update_SaveFile, dlgSave.FileName)
                        ' Downloads with a progress dialog, a 30000 ms timeout and overwriting any
                        ' existing file; cancelling that dialog throws, reaching the handler
                        ' below.
                        My.Computer.Network.DownloadFile(DownloadLink, dlgSave.FileName, String.Empty, String.Empty, True, 30000, True)
                        MsgBox(My.Application.Info.Title & ResourceStrings.GetString(478750764) & LatestVersion & ResourceStrings.GetString(478751186) & SavedTo, MsgBoxStyle.Information)
                    End If
                Catch ex As Exception
                    ' One specific message removes the partly saved file and shows a warning; any
                    ' other error is shown with its message.
                    If ex.Message = ResourceStrings.GetString(478751116) Then
                        Try
                            File.Delete(SavedTo)
                        Catch
                        End Try

                        MsgBox(ResourceStrings.GetString(478751074), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478751215))
                    Else
                        MsgBox(ResourceStrings.GetString(478751048) & ex.Message, MsgBoxStyle.Critical, ResourceStrings.GetString(478751215))
                    End If
                End Try
            End If
        End If
    End Sub

    Private Shared Sub dlgSave_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgSave.FileOk
        Try
            If File.Exists(dlgSave.FileName) = True Then
                ' An existing read-only target is refused and the dialog stays open; any error
                ' while checking does the same.
                If (New FileInfo(dlgSave.FileName)).IsReadOnly = True Then
                    MsgBox(ResourceStrings.GetString(478751023), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478750989))
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ResourceStrings.GetString(478751005) & ex.Message, MsgBoxStyle.Critical, ResourceStrings.GetString(478750989))
            e.Cancel = True
        End Try
    End Sub
End Class
