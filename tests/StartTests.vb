''' <summary>
''' Checks what a fresh start writes to the settings file, and that a later start with the settings
''' kept restores the last run's mode, texts and match-case choice. It also checks that a new
''' AppSettings reads back what an earlier instance saved.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartMakesTheDefaultsAndRestoresTheLastRun()
        Dim dir As String = Ui.Folder("a.txt", "abc")
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.Start()
                   ' Ui.Start removed the old settings, so the only file in Root holds the new
                   ' defaults, 11 lines long.
                   Dim lines() As String = File.ReadAllLines(Directory.GetFiles(Ui.Root).Single())
                   Assert.Equal(11, lines.Length)
                   Assert.Contains("FileExtensionsToIgnore=*.exe;*.dll", lines)
                   Assert.Equal("&Demo", main.btnGo.Text)

                   main.cmbMode.SelectedIndex = 1
                   main.txtFind.Text = "abc"
                   main.txtReplace.Text = "xyz"
                   main.chkMatchCase.Checked = True
                   main.AddFiles({Path.Combine(dir, "a.txt")})
                   main.btnGo.PerformClick()

                   ' keepSettings leaves this run's file in place for the new window's Load to
                   ' read.
                   main = Ui.Start(keepSettings:=True)
                   Assert.Equal(1, main.cmbMode.SelectedIndex)
                   Assert.Equal("&Replace", main.btnGo.Text)
                   Assert.Equal("abc", main.txtFind.Text)
                   Assert.Equal("xyz", main.txtReplace.Text)
                   Assert.True(main.chkMatchCase.Checked)
               End Sub, DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub SettingsSavedAreReadByTheNextStoreAndDefaultsKeepThem()
        Dim file As String = Path.Combine(Ui.Folder(), "new", "settings.ini")
        Dim first As New AppSettings(file)
        first.SaveOption(AppSettings.Name.FindText, "a=b")
        ' CreateDefaultOption leaves the saved FindText as it is but writes Mode, which had no
        ' value; the "=" inside "a=b" survives the round trip, even though the store's folder did
        ' not exist beforehand.
        first.CreateDefaultOption(AppSettings.Name.FindText, "other")
        first.CreateDefaultOption(AppSettings.Name.Mode, "1")

        Dim second As New AppSettings(file)
        Assert.Equal("a=b", second.Opt(AppSettings.Name.FindText))
        Assert.Equal("1", second.Opt(AppSettings.Name.Mode))
        ' An option that was never written reads back as an empty string.
        Assert.Equal("", second.Opt(AppSettings.Name.ReplaceText))
    End Sub
End Class
