''' <summary>
''' Runs the main window's find, count and replace pass over temporary files. It checks the per-file
''' results left in the list: the hit count in the second column, the colour, the image and the Tag
''' with the hit details. DemoOnThreeFiles lists three files that each hold one hit and lets a test
''' change things just before the run starts. DemoAndDuringIt builds on it to act once the run has
''' begun, on the status label's first text change. Afterwards the files on disk show which ones
''' were rewritten.
''' </summary>
Public Class RunTests
    Private Shared Function Text(ByVal main As frmMain, ByVal file As String) As String
        Return Ui.Item(main, file).SubItems(1).Text
    End Function

    <Fact>
    Public Sub DemoCountsTheHitsAndChangesNoFile()
        Dim dir As String = Ui.Folder("one.txt", "Apple apple APPLE", "two.txt", "pear", "three.txt", "aaa apple")
        Dim one As String = Path.Combine(dir, "one.txt"), two As String = Path.Combine(dir, "two.txt"), three As String = Path.Combine(dir, "three.txt")
        ' An old timestamp makes any rewrite of one.txt show up in its last write time.
        File.SetLastWriteTimeUtc(one, New DateTime(2000, 1, 1))
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.Start()
                   main.AddFiles({one, two, three})
                   main.txtFind.Text = "apple"
                   main.btnGo.PerformClick()
                   ' Matching ignores case here, so Apple, apple and APPLE give 3.
                   Assert.Equal("3", Text(main, one))
                   Assert.Equal("[478756660]", Text(main, two))
                   Assert.Equal("1", Text(main, three))
                   Assert.Equal(Color.Green, Ui.Item(main, one).ForeColor)
                   ' The Tag repeats one resource string per hit, so splitting on it gives 3 + 1
                   ' pieces.
                   Assert.Equal(3, Split(CStr(Ui.Item(main, one).Tag), "[478756635]").Length - 1)

                   ' After a run, the button resets the list, so each new run is preceded by a
                   ' click that clears the last one.
                   main.btnGo.PerformClick()
                   main.chkMatchCase.Checked = True
                   main.btnGo.PerformClick()
                   Assert.Equal("1", Text(main, one))

                   main.btnGo.PerformClick()
                   main.chkMatchCase.Checked = False
                   main.txtFind.Text = "aa"
                   main.btnGo.PerformClick()
                   ' Overlapping matches both count: "aa" starts at 0 and again at 1 in "aaa
                   ' apple", giving 2.
                   Assert.Equal("2", Text(main, three))
               End Sub, DialogResult.Yes)
        ' A Demo run writes nothing, so one.txt keeps its old time and three.txt its content.
        Assert.Equal(New DateTime(2000, 1, 1), File.GetLastWriteTimeUtc(one))
        Assert.Equal("aaa apple", File.ReadAllText(three))
    End Sub

    <Fact>
    Public Sub ReplaceRewritesOnlyTheFilesWithHits()
        Dim dir As String = Ui.Folder("a.txt", "go Go é", "b.txt", "bar")
        Dim a As String = Path.Combine(dir, "a.txt"), b As String = Path.Combine(dir, "b.txt")
        File.SetLastWriteTimeUtc(b, New DateTime(2000, 1, 1))
        Dim main As frmMain = Nothing
        Dim refusals As List(Of String) = Ui.Run(
            Sub()
                main = Ui.Start()
                ' Index 1 is Replace mode, whose button caption is checked below as "&Replace".
                main.cmbMode.SelectedIndex = 1
                main.txtFind.Text = "go"
                main.txtReplace.Text = "gogo"
                ' This click and the next two are refused in turn: first the list is empty, then
                ' the find text is empty, then the find text equals the replacement.
                main.btnGo.PerformClick()
                main.AddFiles({a, b})
                main.txtFind.Text = ""
                main.btnGo.PerformClick()
                main.txtFind.Text = "gogo"
                main.btnGo.PerformClick()
                main.txtFind.Text = "go"
                ' This click asks for confirmation, and the No answer leaves a.txt untouched.
                main.btnGo.PerformClick()
                Assert.Equal("&Replace", main.btnGo.Text)
            End Sub, DialogResult.No)
        Assert.Equal({"[478756488]", "[478756431]", "[478756352]", "Replace Mode"}, refusals)
        Assert.Equal("go Go é", File.ReadAllText(a))

        Ui.Run(Sub()
                   main.btnGo.PerformClick()
                   ' Matching ignores case, so go and Go both count and both become lowercase
                   ' gogo, while é survives the rewrite.
                   Assert.Equal("2", Text(main, a))
               End Sub, DialogResult.Yes)
        Assert.Equal("gogo gogo é", File.ReadAllText(a))
        Assert.Equal("bar", File.ReadAllText(b))
        ' b.txt has no hit, so it is not written at all and keeps its old time.
        Assert.Equal(New DateTime(2000, 1, 1), File.GetLastWriteTimeUtc(b))
    End Sub

    ''' <summary>
    ''' Starts the main window with three files holding "x", lets prepare act on it and the files,
    ''' and runs Demo for "x".
    ''' </summary>
    Private Shared Function DemoOnThreeFiles(ByVal prepare As Action(Of frmMain, String()), ByRef files As String()) As frmMain
        Dim dir As String = Ui.Folder("a.txt", "x", "b.txt", "x", "c.txt", "x")
        Dim main As frmMain = Ui.Start()
        files = {Path.Combine(dir, "a.txt"), Path.Combine(dir, "b.txt"), Path.Combine(dir, "c.txt")}
        main.AddFiles(files)
        main.txtFind.Text = "x"
        ' prepare runs after the files are listed but before the click, so a file deleted here
        ' stays in the list and fails during the run.
        prepare(main, files)
        main.btnGo.PerformClick()
        Return main
    End Function

    ''' <summary>
    ''' Runs Demo on three files and does what is given while the first one is worked on.
    ''' </summary>
    Private Shared Function DemoAndDuringIt(ByVal action As Action(Of frmMain), ByRef files As String()) As frmMain
        Dim done As Boolean
        ' The status label changes more than once during a run, so done lets action run only on
        ' the first change.
        Return DemoOnThreeFiles(Sub(main, f) AddHandler main.lblStatus.TextChanged,
                                    Sub()
                                        If done Then Return
                                        done = True
                                        action(main)
                                    End Sub, files)
    End Function

    <Fact>
    Public Sub AFileThatCannotBeReadIsLoggedAndTheRestRun()
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim files() As String = Nothing
                ' b.txt is deleted after it is listed, so reading it fails partway through the
                ' run.
                Dim main As frmMain = DemoOnThreeFiles(Sub(m, f) File.Delete(f(1)), files)
                Dim gone As String = files(1)
                Assert.Equal(Color.Red, Ui.Item(main, gone).ForeColor)
                Assert.Equal(1, Ui.Item(main, gone).ImageIndex)
                Assert.True(Ui.Forms.frmErrors.Visible)
                Assert.Contains(gone, Ui.Forms.frmErrors.TxtErrors.Text)
                ' The failed file gets no count, while the files on either side of it still get 1.
                Assert.Equal({"1", "", "1"}, files.Select(Function(f) Text(main, f)))
            End Sub, DialogResult.Yes)
        Assert.Equal("[478748680]", captions.Last())
    End Sub

    <Fact>
    Public Sub ResetClearsTheResultsOfARun()
        Ui.Run(Sub()
                   ' The file paths are not needed here, so Nothing is passed and the ByRef result
                   ' is dropped.
                   Dim main As frmMain = DemoOnThreeFiles(Sub(m, f) File.Delete(f(1)), Nothing)
                   ' After a run, the button shows "Working.." and a click on it resets the
                   ' results instead of starting a new run.
                   Assert.Equal("Working..", main.btnGo.Text)
                   main.btnGo.PerformClick()
                   For Each item As ListViewItem In main.lstFiles.Items
                       Assert.Equal("", item.SubItems(1).Text)
                       Assert.Equal(Color.Black, item.ForeColor)
                       Assert.Equal(-1, item.ImageIndex)
                       Assert.Null(item.Tag)
                   Next
                   Assert.Equal("Waiting..", main.lblStatus.Text)
                   Assert.Equal("", Ui.Forms.frmErrors.TxtErrors.Text)
                   Assert.Equal("&Demo", main.btnGo.Text)
               End Sub, DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunBeforeTheNextFile()
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim files() As String = Nothing
                ' Clicking the button while the first file is worked on stops the run, so only
                ' a.txt gets its count.
                Dim main As frmMain = DemoAndDuringIt(Sub(m) m.btnGo.PerformClick(), files)
                Assert.Equal({"1", "", ""}, files.Select(Function(f) Text(main, f)))
                Assert.StartsWith("[478748828]", main.lblStatus.Text)
            End Sub, DialogResult.Yes)
        Assert.Equal(3, captions.Count)
    End Sub

    <Fact>
    Public Sub ClosingDuringARunIsRefused()
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim files() As String = Nothing
                Dim main As frmMain = DemoAndDuringIt(Sub(m) m.Close(), files)
                ' The close is refused, so the window stays open and the run still finishes all
                ' three files.
                Assert.False(main.IsDisposed)
                Assert.True(main.Visible)
                Assert.Equal({"1", "1", "1"}, files.Select(Function(f) Text(main, f)))
            End Sub, DialogResult.Yes)
        Assert.Equal("[478755610]", captions(1))
    End Sub
End Class
