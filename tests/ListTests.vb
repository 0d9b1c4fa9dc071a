''' <summary>
''' Covers the main window's list commands: removing and clearing, which ask before acting, sorting
''' on a column click, and opening an item's details. The No and Yes answers are given by running
''' two separate bodies against the same main window.
''' </summary>
Public Class ListTests
    <Fact>
    Public Sub RemoveAndClearListAskFirst()
        Dim dir As String = Ui.Folder("a.txt", "", "b.txt", "", "c.txt", "")
        Dim files() As String = {Path.Combine(dir, "a.txt"), Path.Combine(dir, "b.txt"), Path.Combine(dir, "c.txt")}
        ' Declared outside both bodies so that the second run works on the window the first one
        ' filled.
        Dim main As frmMain = Nothing
        Ui.Run(Sub()
                   main = Ui.Start()
                   main.AddFiles(files)
                   main.lstFiles.Items(0).Selected = True
                   main.tsbRemoveFiles.PerformButtonClick()
                   main.mnuRemove_ClearList.PerformClick()
                   ' Both prompts were answered No, so nothing was removed.
                   Assert.Equal(3, main.lstFiles.Items.Count)
               End Sub, DialogResult.No)
        Ui.Run(Sub()
                   main.tsbRemoveFiles.PerformButtonClick()
                   ' The first item is still selected from the earlier run, so only a.txt is
                   ' removed.
                   Assert.Equal({files(1), files(2)}, main.lstFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   Assert.Equal("Files (2)", main.gbFiles.Text)

                   main.lstFiles.SelectedItems.Clear()
                   main.tsbRemoveFiles.PerformButtonClick()
                   ' With no item selected, Remove empties the whole list, and the group title
                   ' then shows an empty count.
                   Assert.Equal(0, main.lstFiles.Items.Count)
                   Assert.Equal("Files ()", main.gbFiles.Text)

                   main.AddFiles(files)
                   main.mnuRemove_ClearList.PerformClick()
                   Assert.Equal(0, main.lstFiles.Items.Count)
               End Sub, DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsByColourThenValueAndASecondClickReverses()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.Start()
                   ' Each spec is caption, value and an optional colour name; the last one carries
                   ' a value that is not a number.
                   For Each spec As String In {"ten|10|", "nine|9|", "green|50|Green", "red|70|Red", "none|[478756660]|"}
                       Dim parts() As String = spec.Split("|"c)
                       Dim item As New ListViewItem({parts(0), parts(1)})
                       If parts(2) <> "" Then item.ForeColor = Color.FromName(parts(2))
                       main.lstFiles.Items.Add(item)
                   Next
                   Dim order = Function() String.Join(" ", main.lstFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

                   Ui.Raise(main, "lstFiles_ColumnClick", New ColumnClickEventArgs(1))
                   ' Coloured rows come first, red before green, and the rest follow by value
                   ' compared as numbers, so 9 sorts ahead of 10 and the text value goes last.
                   Assert.Equal("red green nine ten none", order())
                   Ui.Raise(main, "lstFiles_ColumnClick", New ColumnClickEventArgs(1))
                   ' The second click reverses only the values among the uncoloured rows; red and
                   ' green keep their places at the top.
                   Assert.Equal("red green none ten nine", order())
               End Sub)
    End Sub

    <Fact>
    Public Sub ActivatingAnItemShowsItsDetails()
        Dim file As String = Path.Combine(Ui.Folder("a.txt", "x x"), "a.txt")
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim main As frmMain = Ui.Start()
                AppGlobals.Settings.SaveOption(AppSettings.Name.DefaultClickAction, "0")
                main.AddFiles({file})
                main.lstFiles.Items(0).Selected = True
                Ui.Raise(main, "lstFiles_E_ItemActivate", EventArgs.Empty)
                ' Before a run has filled the item's Tag, activating it opens no details.
                Assert.False(Ui.Forms.frmItemDetails.Visible)

                main.txtFind.Text = "x"
                main.btnGo.PerformClick()
                main.lstFiles.Items(0).Selected = True
                Ui.Raise(main, "lstFiles_E_ItemActivate", EventArgs.Empty)
                Assert.True(Ui.Forms.frmItemDetails.Visible)
                Assert.Equal("a.txt", Ui.Forms.frmItemDetails.Text)
                ' The details box shows the Tag that the run wrote for the item.
                Assert.Equal(CStr(main.lstFiles.Items(0).Tag), Ui.Forms.frmItemDetails.TxtDetails.Text)
            End Sub, DialogResult.Yes)
        Assert.Equal(3, captions.Count)
    End Sub
End Class
