<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test body on one UI thread, since the program's default forms belong to the thread
''' that made them, with the settings and the test files in a temporary folder.
''' </summary>
Friend NotInheritable Class Ui
    Public Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "fcr-tests-" & Guid.NewGuid.ToString("N"))
    Private Shared ReadOnly Work As New BlockingCollection(Of Action)
    Private Shared Failure As Exception

    Shared Sub New()
        Directory.CreateDirectory(Path.Combine(Root, "cfg"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Root, "cfg"))
        Dim thread As New Thread(Sub()
                                     AddHandler Application.ThreadException, Sub(sender, e) Failure = e.Exception
                                     For Each body As Action In Work.GetConsumingEnumerable()
                                         body()
                                     Next
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
    End Sub

    ''' <summary>
    ''' Runs body on the UI thread. Each message box it opens is answered with the next of answers,
    ''' the last one again when they run out. Returns the captions of the boxes answered.
    ''' </summary>
    Public Shared Function Run(ByVal body As Action, ByVal ParamArray answers As DialogResult()) As List(Of String)
        Dim captions As New List(Of String)
        Dim done As New ManualResetEventSlim
        If answers.Length = 0 Then answers = {DialogResult.OK}
        Work.Add(Sub()
                     Dim timer As New Windows.Forms.Timer With {.Interval = 30}
                     Dim answered As Form = Nothing
                     AddHandler timer.Tick, Sub()
                                                Dim box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.GetType().Assembly Is GetType(Form).Assembly)
                                                If box Is Nothing OrElse box Is answered Then Return
                                                answered = box
                                                captions.Add(box.Text)
                                                box.DialogResult = answers(Math.Min(captions.Count, answers.Length) - 1)
                                            End Sub
                     Failure = Nothing
                     timer.Start()
                     Try
                         body()
                     Catch ex As Exception
                         Failure = ex
                     End Try
                     timer.Dispose()
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException()
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString())
        Return captions
    End Function

    ''' <summary>
    ''' The default instances, as the program reaches them.
    ''' </summary>
    Public Shared Function Forms() As File_Content_Replacer.My.MyProject.MyForms
        Return File_Content_Replacer.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' Closes the main window if it is open and starts a new one, which runs its Load; from the
    ''' default settings unless keepSettings.
    ''' </summary>
    Public Shared Function Start(Optional ByVal keepSettings As Boolean = False) As frmMain
        If Forms.frmMain.Visible Then Forms.frmMain.Close()
        If Not keepSettings Then Array.ForEach(Directory.GetFiles(Root), AddressOf File.Delete)
        Forms.frmMain.Show()
        Return Forms.frmMain
    End Function

    ''' <summary>
    ''' Makes a new folder holding the files given as name, content pairs.
    ''' </summary>
    Public Shared Function Folder(ByVal ParamArray namesAndContents As String()) As String
        Dim dir As String = Path.Combine(Root, Guid.NewGuid.ToString("N"))
        For i As Integer = 0 To namesAndContents.Length - 1 Step 2
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(dir, namesAndContents(i))))
            File.WriteAllText(Path.Combine(dir, namesAndContents(i)), namesAndContents(i + 1))
        Next
        Return dir
    End Function

    Public Shared Function Item(ByVal main As frmMain, ByVal file As String) As ListViewItem
        Return main.lstFiles.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = file)
    End Function

    ''' <summary>
    ''' Calls a form's private event handler, for the events a control offers no way to raise.
    ''' </summary>
    Public Shared Sub Raise(ByVal form As Form, ByVal handler As String, ByVal e As EventArgs)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, e})
    End Sub
End Class
