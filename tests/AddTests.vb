''' <summary>
''' Drives the Add Folder dialog and the main window's file adding through the shared UI helper. It
''' checks which files reach the list, how many are skipped for their extension, what the dialog
''' saves to the settings and which message boxes appear. Every step runs on the UI thread, and the
''' helper answers each box, so the captions it returns record the order of the prompts.
''' </summary>
Public Class AddTests
    <Fact>
    Public Sub AddFolderListsTheMatchingFilesAndSavesTheChoice()
        ' The folder holds one file of each kind the checks need: a .txt and a .log at the top, an
        ' .exe that the default ignore list drops, and a .txt one level down.
        Dim dir As String = Ui.Folder("a.txt", "", "b.log", "", "c.exe", "", "sub/d.txt", "")
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim main As frmMain = Ui.Start()
                Dim add As frmAddFolder = Ui.Forms.frmAddFolder
                add.Show()
                add.TxtFolder.Text = dir
                add.TxtFilePattern.Text = "*.*"
                add.ChkIncludeSubfolders.Checked = True
                add.BtnAdd.PerformClick()
                ' With *.* and subfolders, a.txt, b.log and sub/d.txt are listed and c.exe is
                ' skipped, which is the single skip that Counter holds.
                Assert.Equal(3, main.lstFiles.Items.Count)
                Assert.Equal("Files (3)", main.gbFiles.Text)
                Assert.Equal(1, AppGlobals.Counter)

                add.TxtFilePattern.Text = "*.txt"
                add.ChkIncludeSubfolders.Checked = False
                ' A second add appends to the list rather than replacing it, so a.txt comes in
                ' again as the fourth item.
                add.BtnAdd.PerformClick()
                Assert.Equal(Path.Combine(dir, "a.txt"), main.lstFiles.Items(3).Text)
                Assert.Equal(dir, AppGlobals.Settings.Opt(AppSettings.Name.AddFolder_LastFolder))
                Assert.Equal("*.txt", AppGlobals.Settings.Opt(AppSettings.Name.AddFolder_FilePattern))
                Assert.Equal("False", AppGlobals.Settings.Opt(AppSettings.Name.AddFolder_IncludeSubFolders))

                add.TxtFilePattern.Text = "*.EXE"
                add.BtnAdd.PerformClick()
                add.TxtFilePattern.Text = "*.*"
                add.TxtFolder.Text = Path.Combine(dir, "missing")
                ' Neither of the last two clicks adds a file, and between them they show two boxes
                ' with the same caption.
                add.BtnAdd.PerformClick()
                Assert.Equal(4, main.lstFiles.Items.Count)
                add.Close()
            End Sub, DialogResult.Yes)
        Assert.Equal({"Confirmation please", "Folder and files added", "Confirmation please", "Folder and files added",
                      "Folder does not exists", "Folder does not exists"}, captions)
    End Sub

    <Fact>
    Public Sub AddedAndDroppedFilesLeaveOutTheIgnoredOnes()
        Dim dir As String = Ui.Folder("a.txt", "", "b.exe", "", "sub/c.txt", "", "sub/d.dll", "")
        Dim dropped() As String = {Path.Combine(dir, "a.txt"), Path.Combine(dir, "b.exe"), Path.Combine(dir, "sub")}
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim main As frmMain = Ui.Start()
                AppGlobals.Counter = 0
                ' The dropped folder is walked into: a.txt and sub/c.txt are kept, while b.exe and
                ' sub/d.dll are skipped, giving 2 added and 2 counted.
                Assert.Equal(2, main.AddFiles(dropped))
                Assert.Equal(2, AppGlobals.Counter)
                Assert.Equal({Path.Combine(dir, "a.txt"), Path.Combine(dir, "sub", "c.txt")}, main.lstFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

                main.lstFiles.Items.Clear()
                Ui.Raise(main, "lst_E_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, dropped), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                Assert.Equal(2, main.lstFiles.Items.Count)
                ' Counter is still 2 rather than 4, so the drop counts its skipped files afresh
                ' instead of adding to the earlier count.
                Assert.Equal(2, AppGlobals.Counter)
                Assert.Equal("Files (2)", main.gbFiles.Text)

                AppGlobals.Settings.SaveOption(AppSettings.Name.IgnoreFileExtensions, "False")
                main.lstFiles.Items.Clear()
                ' With ignoring turned off, the same three paths give all four files, the .exe and
                ' .dll included.
                Assert.Equal(4, main.AddFiles(dropped))
                Assert.Equal(4, main.lstFiles.Items.Count)

                ' Root reads any folder, so the drop of a folder holding an unreadable one is made as nobody.
                Dim locked As String = Ui.Folder("sub/e.txt", "")
                Process.Start("chmod", "000 " & Path.Combine(locked, "sub")).WaitForExit()
                Dim seteuid As MethodInfo = Type.GetType("Mono.Unix.Native.Syscall, Mono.Posix, Version=4.0.0.0, Culture=neutral, PublicKeyToken=0738eb9f132ed756").GetMethod("seteuid")
                seteuid.Invoke(Nothing, {65534UI})
                Try
                    Ui.Raise(main, "lst_E_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {locked}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                Catch ex As TargetInvocationException
                Finally
                    seteuid.Invoke(Nothing, {0UI})
                End Try
                ' Whatever the locked drop threw, the handler must have put the cursor back and
                ' ended the list's update; the update state is read from ListView's private field.
                Assert.Equal(Cursors.Default, main.Cursor)
                Assert.False(CBool(GetType(ListView).GetField("updating", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main.lstFiles)))
            End Sub)
        ' A single box is answered in the whole test, so calling AddFiles directly shows none.
        Assert.Equal({"File(s) Added"}, captions)
    End Sub
End Class
