Public Class OptionsTests
    <Fact>
    Public Sub OptionsSavesTheExtensionsOnOkAndNothingOnCancel()
        Dim dir As String = Ui.Folder("x.log", "", "y.dll", "")
        Dim shown As New List(Of String)
        Dim captions As List(Of String) = Ui.Run(
            Sub()
                Dim main As frmMain = Ui.Start()
                AppGlobals.Settings.SaveOption(AppSettings.Name.FileExtensionsToIgnore, ".exe,.dll")
                AppGlobals.Settings.SaveOption(AppSettings.Name.DefaultClickAction, "2")
                Ui.Forms.frmOptions = Nothing
                Dim options As frmOptions = Ui.Forms.frmOptions
                AddHandler options.Shown,
                    Sub()
                        shown.AddRange(options.lstFileExtensions.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                        shown.Add(CStr(options.cmbDefaultClickAction.SelectedIndex))
                        For Each extension As String In {" ", " .LOG ", ".log"}
                            options.txtFileExtension.Text = extension
                            options.btnAddFileExtension.Text = "Add"
                            options.btnAddFileExtension.PerformClick()
                        Next
                        options.lstFileExtensions.SelectedItems.Clear()
                        options.lstFileExtensions.Items(0).Selected = True
                        options.btnAddFileExtension.Text = "Remove"
                        options.btnAddFileExtension.PerformClick()
                        shown.AddRange(options.lstFileExtensions.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                        options.cmbDefaultClickAction.SelectedIndex = 0
                        options.btnOK.PerformClick()
                    End Sub
                main.mnuOptions.PerformClick()
                Assert.Equal(".exe,.log", AppGlobals.Settings.Opt(AppSettings.Name.FileExtensionsToIgnore))
                Assert.Equal("0", AppGlobals.Settings.Opt(AppSettings.Name.DefaultClickAction))
                AppGlobals.Counter = 0
                main.AddFiles({Path.Combine(dir, "x.log"), Path.Combine(dir, "y.dll")})
                Assert.Equal(1, AppGlobals.Counter)
                Assert.Equal(Path.Combine(dir, "y.dll"), main.lstFiles.Items(0).Text)

                Ui.Forms.frmOptions = Nothing
                options = Ui.Forms.frmOptions
                AddHandler options.Shown,
                    Sub()
                        options.txtFileExtension.Text = ".tmp"
                        options.btnAddFileExtension.Text = "Add"
                        options.btnAddFileExtension.PerformClick()
                        options.cmbDefaultClickAction.SelectedIndex = 1
                        options.btnCancel.PerformClick()
                    End Sub
                main.lblFileExtensions.PerformClick()
                Assert.Equal(".exe,.log", AppGlobals.Settings.Opt(AppSettings.Name.FileExtensionsToIgnore))
                Assert.Equal("0", AppGlobals.Settings.Opt(AppSettings.Name.DefaultClickAction))
            End Sub, DialogResult.Yes)
        Assert.Equal({".dll", ".exe", "2", ".exe", ".log"}, shown)
        Assert.Equal(3, captions.Count)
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
        Assert.Equal({"About File Content Replacer", "File Content Replacer", "Version " & GetType(frmMain).Assembly.GetName().Version.ToString()}, shown)
    End Sub
End Class
