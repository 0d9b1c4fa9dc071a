''' <summary>
''' Opens the Options dialog from the main menu and from the link label, edits the ignored
''' extensions and the default click action while it is shown, and checks what reaches the settings
''' after OK or Cancel. ShowOptions hooks the dialog's Shown event before the click, so the edits
''' run while the dialog is open. The assertions that follow each ShowOptions call see the result
''' only after the dialog has closed.
''' </summary>
Public Class OptionsTests
    ''' <summary>
    ''' Opens a new Options dialog through the given menu item or link, and does what is given once
    ''' it is shown.
    ''' </summary>
    Private Shared Sub ShowOptions(ByVal opener As ToolStripItem, ByVal during As Action(Of frmOptions))
        ' Clearing the default instance makes the next read build a new dialog, so controls
        ' changed in an earlier one do not carry over.
        Ui.Forms.frmOptions = Nothing
        Dim options As frmOptions = Ui.Forms.frmOptions
        AddHandler options.Shown, Sub() during(options)
        opener.PerformClick()
    End Sub

    Private Shared Sub AddExtension(ByVal options As frmOptions, ByVal extension As String)
        options.txtFileExtension.Text = extension
        ' One button both adds and removes, choosing by its caption, so the caption is set before
        ' each click.
        options.btnAddFileExtension.Text = "Add"
        options.btnAddFileExtension.PerformClick()
    End Sub

    <Fact>
    Public Sub OptionsSavesTheExtensionsOnOkAndNothingOnCancel()
        Dim dir As String = Ui.Folder("x.log", "", "y.dll", "")
        Dim shown As New List(Of String)
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim main As frmMain = Ui.Start()
                AppGlobals.Settings.SaveOption(AppSettings.Name.FileExtensionsToIgnore, ".exe,.dll")
                AppGlobals.Settings.SaveOption(AppSettings.Name.DefaultClickAction, "2")
                ShowOptions(main.mnuOptions,
                    Sub(options)
                        shown.AddRange(options.lstFileExtensions.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                        ' The stored ".exe,.dll" is shown as .dll and then .exe.
                        shown.Add(CStr(options.cmbDefaultClickAction.SelectedIndex))
                        For Each extension As String In {" ", " .LOG ", ".log"}
                            ' Of these three entries, the list ends up with a single .log and
                            ' nothing for the blank one.
                            AddExtension(options, extension)
                        Next
                        options.lstFileExtensions.SelectedItems.Clear()
                        ' Selecting only the first item removes .dll, leaving .exe and .log.
                        options.lstFileExtensions.Items(0).Selected = True
                        options.btnAddFileExtension.Text = "Remove"
                        options.btnAddFileExtension.PerformClick()
                        shown.AddRange(options.lstFileExtensions.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                        options.cmbDefaultClickAction.SelectedIndex = 0
                        options.btnOK.PerformClick()
                    End Sub)
                Assert.Equal(".exe,.log", AppGlobals.Settings.Opt(AppSettings.Name.FileExtensionsToIgnore))
                Assert.Equal("0", AppGlobals.Settings.Opt(AppSettings.Name.DefaultClickAction))
                AppGlobals.Counter = 0
                main.AddFiles({Path.Combine(dir, "x.log"), Path.Combine(dir, "y.dll")})
                ' .log is now ignored and .dll no longer is, so x.log is the one skipped and y.dll
                ' is listed.
                Assert.Equal(1, AppGlobals.Counter)
                Assert.Equal(Path.Combine(dir, "y.dll"), main.lstFiles.Items(0).Text)

                ShowOptions(main.lblFileExtensions,
                    Sub(options)
                        AddExtension(options, ".tmp")
                        options.cmbDefaultClickAction.SelectedIndex = 1
                        ' Cancel drops both the added .tmp and the changed click action, as the
                        ' checks below confirm.
                        options.btnCancel.PerformClick()
                    End Sub)
                Assert.Equal(".exe,.log", AppGlobals.Settings.Opt(AppSettings.Name.FileExtensionsToIgnore))
                Assert.Equal("0", AppGlobals.Settings.Opt(AppSettings.Name.DefaultClickAction))

                ShowOptions(main.mnuOptions,
                    Sub(options)
                        For Each item As ListViewItem In options.lstFileExtensions.Items
                            item.Selected = True
                        Next
                        options.btnAddFileExtension.Text = "Remove"
                        options.btnAddFileExtension.PerformClick()
                        ' Removing every extension and pressing OK saves an empty list, which the
                        ' next dialog shows as a count of 0.
                        options.btnOK.PerformClick()
                    End Sub)
                ShowOptions(main.mnuOptions,
                    Sub(options)
                        shown.Add(CStr(options.lstFileExtensions.Items.Count))
                        options.btnCancel.PerformClick()
                    End Sub)
            End Sub, DialogResult.Yes)
        Assert.Equal({".dll", ".exe", "2", ".exe", ".log", "0"}, shown)
        ' Four boxes come up over the whole test, each answered Yes.
        Assert.Equal(4, captions.Count)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyInfo()
        Dim shown As New List(Of String)
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.Start()
                   Dim about As frmAbout = Ui.Forms.frmAbout
                   AddHandler about.Shown, Sub()
                                               shown.AddRange({about.Text, about.ProductNameLabel.Text, about.VersionLabel.Text})
                                               about.Close()
                                           End Sub
                   main.mnuAbout.PerformClick()
               End Sub)
        ' The dialog's title, product name and version are compared with the running assembly's
        ' own name and version.
        Assert.Equal({"About File Content Replacer", "File Content Replacer", "Version " & GetType(frmMain).Assembly.GetName().Version.ToString()}, shown)
    End Sub
End Class
