' Main window of a batch find-and-replace tool. Files and folders enter a list view through the
' open dialog or by drag-and-drop, and the Go button scans each listed file for the find text. In
' Demo mode it only counts hits per line; in Replace mode it also rewrites the matches back to
' disk. The Go button is a three-state control keyed by its caption, cycling through start, stop
' and reset, while blnProcessing and a set of disabled controls block closing and list edits as
' the loop yields to the UI with DoEvents. Each list item carries its own results: colour and icon
' for status, column 1 for the count, and Tag for the hit log that the details window shows.
Imports System.ComponentModel

Partial Public Class frmMain

#Region "Form Resizing"
    ''' <summary>
    ''' Form size captured when a resize or move begins, compared at ResizeEnd to tell a real resize
    ''' from a plain move.
    ''' </summary>
    Private szStartupSize As Size
    ''' <summary>
    ''' True when the form was roughly centred at the moment a resize began, so ResizeEnd re-centres
    ''' it.
    ''' </summary>
    Private blnStartupPos As Boolean
    ''' <summary>
    ''' Becomes true the first time the user drags a list column edge and stays true for the
    ''' session, stopping frmMain_E_Resize from re-fitting column 0.
    ''' </summary>
    Private blnRowWidth_Manually As Boolean = False
#End Region

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form Resize - Save Startup Size/Position"
    ''' <summary>
    ''' ResizeBegin also fires at the start of a drag-move, so this records the state for both kinds
    ''' of change.
    ''' </summary>
    Private Sub frmMain_E_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Save startup size/position
        szStartupSize = Me.Size
        ' Tolerance is ±50 pixels horizontally and -23/+33 vertically around the exact centred
        ' position. For example, with a 1920-wide working area and an 800-wide form, the centred
        ' Left is 560, so any Left from 510 to 610 counts as centred.
        blnStartupPos = False
        If (((Me.Left >= (((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) * 0.5) - 50) _
                    And (Me.Left <= (((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) * 0.5) + 50))) _
                    And (Me.Top >= (((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) * 0.5) - 23) _
                    And (Me.Top <= (((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) * 0.5) + 33))))) Then
            blnStartupPos = True
        End If
    End Sub
#End Region

#Region "Form Resize - Keep Window Center Screen at Startup"
    ''' <summary>
    ''' After a drag-move the size is unchanged, so only the clamping below runs; after a resize
    ''' from a near-centred position the form is re-centred first.
    ''' </summary>
    Private Sub frmMain_E_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        If (szStartupSize <> Me.Size) Then
            If blnStartupPos = True Then
                Me.CenterToScreen()
            End If
        End If
        ' Clamping runs after re-centring, so a centred form that grew past the screen edge is
        ' still pulled back inside.
        Me.KeepInScreen()
    End Sub
#End Region

#Region "Keep Window in screen if moved"
    ''' <summary>
    ''' Clamps the form to the primary screen's working area: the right and bottom edges are handled
    ''' first, then the left and top. When the form is larger than the working area, the later
    ''' left/top checks win, keeping the title bar reachable.
    ''' </summary>
    Private Sub KeepInScreen()
        ' Width
        If (Me.Left + Me.Width > Screen.PrimaryScreen.WorkingArea.Width) Then
            ' Example: with a working width of 1920 and a 900-wide form at Left 1200, the right
            ' edge is 2100, so Left becomes 1020.
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        End If

        ' Height
        If (Me.Top + Me.Height > Screen.PrimaryScreen.WorkingArea.Height) Then
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        End If

        ' Applied after the right-edge rule, which can push Left negative on a form wider than the
        ' working area.
        If Me.Left < Screen.PrimaryScreen.WorkingArea.Left Then
            Me.Left = Screen.PrimaryScreen.WorkingArea.Left
        End If
        If Me.Top < Screen.PrimaryScreen.WorkingArea.Top Then
            Me.Top = Screen.PrimaryScreen.WorkingArea.Top
        End If
    End Sub
#End Region

#Region "Form Load - Set form text and icon etc"
    ''' <summary>
    ''' Startup sequence: it sets the title and icons, creates the settings store (ending the
    ''' application if that fails), registers default options, then pushes stored values into this
    ''' form and frmAddFolder before starting the update check.
    ''' </summary>
    Private Sub frmMain_E_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = My.Application.Info.Title

        ' The two list icons are added in this order because the run loop uses image index 0 for a
        ' found file and index 1 for an error.
        Me.Icon = Icons.iconFCR

        ' Add files view icons
        Me.imgList_Files.Images.Add(Icons.iconDirOpen)
        Me.imgList_Files.Images.Add(Icons.iconError)
        frmAbout.IconBox.Image = Icons.iconFCR.ToBitmap

        ' If the settings object cannot be created, the user sees the message and the application
        ' ends at once, since every later step reads AppGlobals.Settings.
        Try
            AppGlobals.Settings = New AppSettings(String.Empty, Me)
        Catch exc As Exception
            MsgBox("Cannot create config dir. " + exc.Message, MsgBoxStyle.OkOnly)
            End
        End Try

        '# Initialise options
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.Mode, "0")
        ' Stored as text; lstFiles_E_ItemActivate compares it against "0", "1" and "2" to pick
        ' details, one editor or the other.
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.DefaultClickAction, "1")
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.FindText, String.Empty)
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.ReplaceText, String.Empty)
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.AddFolder_LastFolder, String.Empty)
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.AddFolder_FilePattern, "*.*")
        ' Booleans are kept as their CStr text and read back with CBool below, so the stored form
        ' must round-trip through those two conversions.
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.AddFolder_IncludeSubFolders, CStr(True))
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.Update_SaveFile, String.Empty)
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.MatchCase, CStr(False))
        ' Semicolon-separated pattern list; it is turned into AppGlobals.IgnoredExtensions on the
        ' next line and matched in AddFiles.
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.FileExtensionsToIgnore, "*.exe;*.dll")
        AppGlobals.Settings.CreateDefaultOption(AppSettings.Name.IgnoreFileExtensions, CStr(True))
        ' The default options are all registered above, before any Opt read in the lines that
        ' follow.
        AppGlobals.IgnoredExtensions = AppGlobals.FileExtensionsArray()
        ' The stored mode is a combo index and maps straight onto the SearchMode values; setting
        ' it here raises cmbMode_SelectedIndexChanged, which sets the button caption the Go
        ' handler depends on.
        Me.cmbMode.SelectedIndex = CInt(AppGlobals.Settings.Opt(AppSettings.Name.Mode))
        Me.txtFind.Text = AppGlobals.Settings.Opt(AppSettings.Name.FindText)
        Me.txtReplace.Text = AppGlobals.Settings.Opt(AppSettings.Name.ReplaceText)
        ' frmAddFolder's fields are filled here, before that dialog is ever shown, so it opens
        ' with the last-used folder, pattern and subfolder choice.
        frmAddFolder.TxtFolder.Text = AppGlobals.Settings.Opt(AppSettings.Name.AddFolder_LastFolder)
        frmAddFolder.TxtFilePattern.Text = AppGlobals.Settings.Opt(AppSettings.Name.AddFolder_FilePattern)
        frmAddFolder.ChkIncludeSubfolders.Checked = CBool(AppGlobals.Settings.Opt(AppSettings.Name.AddFolder_IncludeSubFolders))
        Me.chkMatchCase.Checked = CBool(AppGlobals.Settings.Opt(AppSettings.Name.MatchCase))

        UpdateChecker.StartUpdateCheck(0)

    End Sub
#End Region

#Region "Form Closing - Check for processing"

    ''' <summary>
    ''' Set only while the Go loop is running; FormClosing reads it because DoEvents in that loop
    ''' lets a close request arrive mid-run.
    ''' </summary>
    Private blnProcessing As Boolean = False

#Region "ShutDown"

    ''' <summary>
    ''' A close during a run is refused by cancelling the event. Otherwise the list is cleared and
    ''' the shared error and details forms are disposed before the window goes.
    ''' </summary>
    Private Sub frmMain_E_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Are we processing?
        If Me.blnProcessing Then
            ' Because DoEvents runs inside the processing loop, this check is what stops the
            ' window closing while files are half processed.
            MsgBox(ResourceStrings.GetString(478755664), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478755610))

            e.Cancel = True
        Else
            Me.Cursor = Cursors.WaitCursor

            Me.lstFiles.Items.Clear()

            ' Remove the error forms from memory
            frmErrors.Dispose()
            frmItemDetails.Dispose()

            e.Cancel = False
        End If
    End Sub
#End Region

#Region "Files Listview"

#Region "Form Resize"
    ' Adjust columns to fit window when resized
    Private Sub frmMain_E_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Column 0 fills the list width minus column 1 and a 22-pixel margin. For example, a
        ' 600-pixel list with a 100-pixel column 1 gives column 0 a width of 478.
        If Me.blnRowWidth_Manually = False Then
            Me.lstFiles.Columns.Item(0).Width = (Me.lstFiles.Width - Me.lstFiles.Columns.Item(1).Width) - 22
        End If
    End Sub
#End Region

#End Region

#End Region

#Region "Menu Bar"

    Public Sub ShowSaveDlg()
        Dim mySaveFileDialog As New SaveFileDialog
        mySaveFileDialog.ShowDialog()
    End Sub

#Region "File Exit"
    ' Show File Menu - Exit Click
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Application.Exit()
    End Sub
#End Region

#Region "View Menu"
    Private Sub mnuCenterScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCenterScreen.Click
        Me.CenterToScreen()
    End Sub
#End Region

#Region "Tools Menu - Options"
    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        Me.Cursor = Cursors.WaitCursor

        frmOptions.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Help Menu - About"
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Me.Cursor = Cursors.WaitCursor
        frmAbout.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub
#End Region

#End Region

#Region "Files"

#Region "ADD FILES"
    ''' <summary>
    ''' It resets AppGlobals.Counter before adding, so the ignored total in the message counts only
    ''' this batch, including files skipped inside any nested folders.
    ''' </summary>
    Private Sub mnuAdd_Files_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd_Files.Click
        If Me.dlgOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            AppGlobals.Counter = 0

            Dim intItemsAdded As Integer

            intItemsAdded = Me.AddFiles(Me.dlgOpen.FileNames)

            ' Update file counter title
            UpdateFileCount()

            MsgBox(CStr(intItemsAdded) + " file(s) added.." & vbCrLf & CStr(AppGlobals.Counter) + " object(s) were ignored.", MsgBoxStyle.Information, "File(s) Added")

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub dlgOpen_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpen.FileOk
        ' Setting Cancel in FileOk keeps the dialog open, so a selection of more than 500 files is
        ' rejected and the user can pick again.
        If Me.dlgOpen.FileNames.Length > 500 Then
            MsgBox(ResourceStrings.GetString(478756032), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478755914))

            e.Cancel = True
        End If
    End Sub
#End Region

#Region "ADD FOLDER"
    ''' <summary>
    ''' The folder dialog does its own adding; this handler only shows it modally and frames it with
    ''' the wait cursor.
    ''' </summary>
    Private Sub mnuAdd_Folder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd_Folder.Click
        Me.Cursor = Cursors.WaitCursor

        frmAddFolder.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Add Files"

    ''' <summary>
    ''' Lists every file under the folder that matches the pattern (by default all files in all
    ''' subfolders) and passes them through AddFiles. Its result is that call's count, and any
    ''' exception from GetFiles reaches the caller.
    ''' </summary>
    Public Function AddFolder(ByRef strFolder As String, Optional ByVal strSearchPattern As String = "*.*", Optional ByVal Scope As System.IO.SearchOption = IO.SearchOption.AllDirectories) As Integer
        ' Add folder with files to process.
        Dim strAr() As String

        strAr = System.IO.Directory.GetFiles(strFolder, strSearchPattern, Scope)

        Return Me.AddFiles(strAr)
    End Function

#Region "AddFiles File array"
    ''' <summary>
    ''' Adds paths to the list view and returns how many were added. Folders are expanded
    ''' recursively, and files whose extension is on the ignore list are skipped and counted into
    ''' AppGlobals.Counter. Duplicate paths are not checked, so the same file can appear more than
    ''' once.
    ''' </summary>
    Public Function AddFiles(ByRef strFiles() As String) As Integer

        Dim intAddedFiles As Integer
        ' Read once per call; nested folder calls read it again for themselves.
        Dim blnIgnoreExtensions As Boolean = CBool(AppGlobals.Settings.Opt(AppSettings.Name.IgnoreFileExtensions))
        Dim intIgnoredFiles As Integer = 0

        ' ...add them to our array
        Me.lstFiles.BeginUpdate()


        ' Try/Finally makes sure EndUpdate always pairs with BeginUpdate, even when GetFiles
        ' throws for an unreadable folder.
        Try
            For Each strFile As String In strFiles
                If System.IO.Directory.Exists(strFile) Then
                    intAddedFiles += AddFolder(strFile) - 1
                Else
                    ' We can add individual files
                    ' ... check to see if we need to ignore file
                    If (blnIgnoreExtensions) Then
                        Dim blnIsInvalidFileExtension As Boolean = False

                        For i As Integer = 0 To AppGlobals.IgnoredExtensions.Length - 1
                            ' The path is lowercased, so the extension list entries are assumed to
                            ' be lowercase and given without a leading dot.
                            If strFile.ToLower.EndsWith("." + AppGlobals.IgnoredExtensions(i)) Then
                                blnIsInvalidFileExtension = True
                                intIgnoredFiles += 1
                            End If
                        Next

                        If (blnIsInvalidFileExtension) Then
                            Continue For
                        End If
                    End If

                    ' The filename doesn't end with one of our extensions
                    Dim lvi As New ListViewItem(strFile)

                    ' Creates column 1 up front; the run loop writes SubItems(1) for every item
                    ' and would fail without it.
                    lvi.SubItems.Add(String.Empty)

                    lstFiles.Items.Add(lvi)
                End If
            Next
        Finally
            Me.lstFiles.EndUpdate()
        End Try

        ' Adds rather than assigns, so totals from nested folder calls and this call build up
        ' until the caller resets the counter.
        AppGlobals.Counter += intIgnoredFiles
        intAddedFiles += strFiles.Length - intIgnoredFiles
        Return intAddedFiles
    End Function
#End Region

#End Region

#Region "MODE"
    ''' <summary>
    ''' Values 0 and 1 line up with the cmbMode item order and with the integer saved in the Mode
    ''' option.
    ''' </summary>
    Private Enum SearchMode
        DemoMode
        ReplaceMode
    End Enum

    ''' <summary>
    ''' Current mode, set from the combo and read by the Go handler; the button captions set below
    ''' are what that handler branches on.
    ''' </summary>
    Private gModeStatus As SearchMode
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        Me.gModeStatus = CType(Me.cmbMode.SelectedIndex, SearchMode)

        Select Case Me.gModeStatus

            Case SearchMode.DemoMode
                ' The Go handler tests for these exact caption strings, so they must match the
                ' ones in btnGo_Click.
                Me.gbProcess.Text = "&Demo"
                Me.btnGo.Text = "&Demo"
                Me.txtReplace.Enabled = False
            Case SearchMode.ReplaceMode
                Me.gbProcess.Text = "Replace"
                Me.btnGo.Text = "&Replace"
                Me.txtReplace.Enabled = True
        End Select
    End Sub
#End Region

#Region "REMOVE CONTEXT MENU"

    ''' <summary>
    ''' Clear List is offered only when the list has items.
    ''' </summary>
    Private Sub tsbRemoveFiles_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRemoveFiles.DropDownOpening
        If Me.lstFiles.Items.Count = 0 Then
            Me.mnuRemove_ClearList.Enabled = False
        Else
            Me.mnuRemove_ClearList.Enabled = True
        End If
    End Sub

#Region "REMOVE FILES"
    ''' <summary>
    ''' With an empty list it warns. With items but no selection it falls through to Clear List,
    ''' which asks its own question. Otherwise it confirms and removes only the selected items.
    ''' </summary>
    Private Sub mnuFiles_Remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRemoveFiles.ButtonClick
        ' Remove file(s) from listview.
        If Me.lstFiles.Items.Count = 0 Then
            MsgBox(ResourceStrings.GetString(478755929), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478755901))
        ElseIf Me.lstFiles.SelectedItems.Count = 0 Then
            ' The sender and args are not used by the clear handler, so passing Nothing is enough.
            Me.mnuFiles_ClearList_Click(Me, Nothing)
        Else
            If MsgBox(ResourceStrings.GetString(478755854) + Format(Me.lstFiles.SelectedItems.Count, "#") + ResourceStrings.GetString(478756327), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Remove file(s) from list") = MsgBoxResult.No Then
                Return  ' Cancel
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Remove selected file(s)
            Me.lstFiles.BeginUpdate()

            For Each lvi As ListViewItem In Me.lstFiles.SelectedItems
                lvi.Remove()
            Next

            Me.lstFiles.EndUpdate()

            ' Refreshes the group-box caption, which is not bound to the list.
            UpdateFileCount()

            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region

#Region "CLEAR FILE LIST"

    ''' <summary>
    ''' Also reached from the remove button when nothing is selected.
    ''' </summary>
    Private Sub mnuFiles_ClearList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemove_ClearList.Click
        ' Clear file list
        If MsgBox(ResourceStrings.GetString(478756312), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Clear List") = MsgBoxResult.No Then
            Return  ' Cancel
        End If

        Me.Cursor = Cursors.WaitCursor

        Me.lstFiles.Items.Clear()

        UpdateFileCount()

        Me.Cursor = Cursors.Default
    End Sub

#End Region
#End Region

#Region "CONTEXT MENU - SORTING"
    ''' <summary>
    ''' Sort state is kept in Static locals, so it survives between clicks. Clicking the same column
    ''' again flips the direction, and a new column starts ascending. For example, clicking column
    ''' 0, then column 0, then column 1 sorts ascending, descending, ascending.
    ''' </summary>
    Private Sub lstFiles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstFiles.ColumnClick

        Me.Cursor = Cursors.WaitCursor

        Static sortColumn As Integer = -1
        Static sortDirection As SortOrder = SortOrder.Ascending

        ' Determine whether the column is the same as the last column clicked.
        If e.Column = sortColumn Then
            ' Reverse the current sort direction for this column.
            If sortDirection = SortOrder.Ascending Then
                sortDirection = SortOrder.Descending
            Else
                sortDirection = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            sortColumn = e.Column
            sortDirection = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstFiles.ListViewItemSorter = New ListViewItemComparer(e.Column, sortDirection)
        Me.lstFiles.ListViewItemSorter = Nothing

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "CONTEXT MENU - COLS SIZING"
    Private Sub lstFiles_E_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles lstFiles.ColumnWidthChanging
        If blnRowWidth_Manually = False Then
            blnRowWidth_Manually = True
        End If
    End Sub
#End Region

#Region "SELECT ITEM IN FILE LIST - ACTION"

    ''' <summary>
    ''' Acts only on a single selection. The DefaultClickAction option picks details ("0"), the
    ''' first editor ("1") or the second ("2"); any other value does nothing.
    ''' </summary>
    Private Sub lstFiles_E_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFiles.ItemActivate
        If (Me.lstFiles.SelectedItems.Count <> 1) Then
            Exit Sub
        End If

        Dim strDefaultAction As String = AppGlobals.Settings.Opt(AppSettings.Name.DefaultClickAction)

        If strDefaultAction = "0" Then
            Me.mnuShowDetails_Click(Me, Nothing)

        ElseIf strDefaultAction = "1" Then
            Me.mnuOpenWithNotepad_Click(Me, Nothing)
        ElseIf strDefaultAction = "2" Then
            Me.mnuOpenWithWordpad_Click(Me, Nothing)
        End If
    End Sub

#End Region

#Region "DRAG 'N' DROP"

#Region "LIST DRAG 'N' DROP"

    ''' <summary>
    ''' Works like the Add Files menu: it resets the ignored counter, adds the dropped paths, which
    ''' may include folders, then reports counts. The Finally restores the cursor even if adding
    ''' throws.
    ''' </summary>
    Private Sub lst_E_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFiles.DragDrop
        If Not (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Reset the ignored files counter
        AppGlobals.Counter = 0

        ' The selection is cleared so that the list's later state does not depend on what was
        ' selected before the drop.
        Me.lstFiles.SelectedItems.Clear()

        Dim intItemsAdded As Integer

        Try
            intItemsAdded = Me.AddFiles(CType(e.Data.GetData(DataFormats.FileDrop), String()))

            ' *** Make sure this control gets the focus
            Me.lstFiles.Focus()

            ' Update file counter title
            UpdateFileCount()

            MsgBox(CStr(intItemsAdded) + " file(s) added.." & vbCrLf & CStr(AppGlobals.Counter) + " object(s) were ignored.", MsgBoxStyle.Information, "File(s) Added")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect; any other data shows the no-drop cursor, and DragDrop
    ''' is not raised for it.
    ''' </summary>
    Private Sub lst_E_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFiles.DragEnter
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' Target data can be dragged if file
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

#End Region

#End Region

#Region "FILES LIST CONTEXT MENU"

#Region "POPUP"
    ''' <summary>
    ''' Shapes the context menu around the selection. It is cancelled with nothing selected; the
    ''' editors are offered only for one item; details need a non-empty Tag; and remove depends on
    ''' whether the files toolbar is enabled, which it is not during a run or before a reset.
    ''' </summary>
    Private Sub cmsFiles_E_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsFiles.Opening
        If Me.lstFiles.SelectedItems.Count = 0 Then
            e.Cancel = True
        ElseIf Me.lstFiles.SelectedItems.Count = 1 Then
            Me.mnuOpenWithNotepad.Enabled = True
            Me.mnuOpenWithWordpad.Enabled = True
            Me.mnuShowDetails.Enabled = False

            ' Check if the item has details
            If Not IsNothing(Me.lstFiles.SelectedItems(0).Tag) Then
                ' The run loop sets Tag to an empty string and then appends one record per hit, so
                ' a non-empty Tag means at least one hit was logged.
                If Me.lstFiles.SelectedItems(0).Tag <> String.Empty Then
                    Me.mnuShowDetails.Enabled = True
                End If
            End If

            ' Check if we can remove an item
            If Me.tsFiles.Enabled = True Then
                Me.mnuRemove.Enabled = True
                Me.mnuRemove.Text = ResourceStrings.GetString(478756236)
            Else
                Me.mnuRemove.Enabled = False
                Me.mnuRemove.Text = "Remove file(s) from list"
            End If
        ElseIf Me.lstFiles.SelectedItems.Count > 1 Then
            Me.mnuOpenWithNotepad.Enabled = False
            Me.mnuOpenWithWordpad.Enabled = False
            Me.mnuShowDetails.Enabled = False

            ' Check if we can remove item(s)
            If Me.tsFiles.Enabled = True Then
                Me.mnuRemove.Enabled = True
                ' Builds the menu text around the selected count.
                Me.mnuRemove.Text = ResourceStrings.GetString(478756201) _
                + Format(Me.lstFiles.SelectedItems.Count, "#") + ResourceStrings.GetString(478756219)
            Else
                Me.mnuRemove.Enabled = False
                Me.mnuRemove.Text = "Remove file(s) from list"
            End If
        End If
    End Sub

#End Region

#Region "SHOW DETAILS"
    ''' <summary>
    ''' Nothing in Tag means the item has not been processed since the last reset. An empty Tag
    ''' means it was processed with no hits and shows nothing.
    ''' </summary>
    Private Sub mnuShowDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowDetails.Click
        If Me.lstFiles.SelectedItems(0).Tag Is Nothing Then
            MsgBox(ResourceStrings.GetString(478756214), MsgBoxStyle.Information, vbNullString)
            Exit Sub
        End If

        Dim strTag As String = Me.lstFiles.SelectedItems(0).Tag.ToString()
        If strTag <> String.Empty Then
            frmItemDetails.Text = System.IO.Path.GetFileName(Me.lstFiles.SelectedItems(0).Text)
            frmItemDetails.TxtDetails.Text = strTag

            ' frmItemDetails is reused rather than opened twice: a visible window is restored if
            ' minimised and brought forward, otherwise it is shown owned by this form.
            If frmItemDetails.Visible Then
                If frmItemDetails.WindowState = FormWindowState.Minimized Then
                    frmItemDetails.WindowState = FormWindowState.Normal
                End If

                frmItemDetails.Activate()
            Else
                frmItemDetails.Show(Me)
            End If
        End If
    End Sub
#End Region

#Region "OPEN WITH NOTEPAD"
    ''' <summary>
    ''' Launches an external program with the selected path wrapped on both sides by the same
    ''' resource string; any launch failure is shown in a message box. It relies on at least one
    ''' selected item, which its callers ensure.
    ''' </summary>
    Private Sub mnuOpenWithNotepad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenWithNotepad.Click
        Try
            Process.Start(ResourceStrings.GetString(478756135), ResourceStrings.GetString(478756149) + Me.lstFiles.SelectedItems(0).Text + ResourceStrings.GetString(478756149))
        Catch ex As Exception
            MsgBox(ResourceStrings.GetString(478756109) + ex.Message)
        End Try
    End Sub
#End Region

#Region "OPEN WITH WORDPAD"
    ''' <summary>
    ''' Same pattern as the Notepad handler, with a different program and error text.
    ''' </summary>
    Private Sub mnuOpenWithWordpad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenWithWordpad.Click
        Try
            Process.Start(ResourceStrings.GetString(478756578), ResourceStrings.GetString(478756149) + Me.lstFiles.SelectedItems(0).Text + ResourceStrings.GetString(478756149))
        Catch ex As Exception
            MsgBox(ResourceStrings.GetString(478756592) + ex.Message)
        End Try
    End Sub
#End Region

#Region "REMOVE FILES"
    ''' <summary>
    ''' Shares the toolbar's remove logic, including its confirmation and clear-list fallback.
    ''' </summary>
    Private Sub mnuRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemove.Click
        Me.mnuFiles_Remove_Click(Me, Nothing)
    End Sub

#End Region

#End Region

#End Region

#Region "GO BUTTON"

#Region "READ FILE CONTENT ENCODING"
    ''' <summary>
    ''' Picks the encoding used to write a file back, based on its first two to four bytes. The
    ''' result is UTF-8 without a signature, as ReadAllText reads such a file, when the file is
    ''' shorter than two bytes or no signature matches. It is
    ''' Nothing for signatures that are recognised but not supported, and the caller treats Nothing
    ''' as an error.
    ''' </summary>
    Private Function CheckFileEncoding(ByVal filename As String) As System.Text.Encoding
        ' The stream is opened for reading only to look at the leading bytes; the text itself is
        ' read later by ReadAllText.
        Dim source As IO.FileStream = IO.File.OpenRead(filename)
        Dim abBom() As Byte = Nothing
        ' This is the result when the file is shorter than two bytes or when no prefix below
        ' matches.
        Dim fileEncoding As System.Text.Encoding = New System.Text.UTF8Encoding(False)

        'Detect BOMs in Byte Array and return encoding
        If source.Length >= 4 Then
            abBom = New Byte(3) {}
            abBom(0) = CByte(source.ReadByte())
            abBom(1) = CByte(source.ReadByte())
            abBom(2) = CByte(source.ReadByte())
            abBom(3) = CByte(source.ReadByte())
        ElseIf source.Length >= 3 Then
            abBom = New Byte(2) {}
            abBom(0) = CByte(source.ReadByte())
            abBom(1) = CByte(source.ReadByte())
            abBom(2) = CByte(source.ReadByte())
        ElseIf source.Length >= 2 Then
            abBom = New Byte(1) {}
            abBom(0) = CByte(source.ReadByte())
            abBom(1) = CByte(source.ReadByte())
        End If

        If Not IsNothing(abBom) Then
            ' BitConverter renders the bytes as two-digit uppercase hex pairs joined by hyphens,
            ' and each case tests a prefix of that text. This way one 4-byte read can match both
            ' 2-byte and 3-byte signatures.
            Dim strHdr As String = BitConverter.ToString(abBom, 0, abBom.Length)

            ' Select Case True takes the first case whose test is true, so the order of these
            ' prefixes decides which encoding wins when one signature starts with another.
            Select Case True
                Case strHdr.StartsWith(ResourceStrings.GetString(478749006))
                    fileEncoding = System.Text.Encoding.UTF8
                Case strHdr.StartsWith(ResourceStrings.GetString(478749023))
                    fileEncoding = System.Text.Encoding.UTF32
                Case strHdr.StartsWith(ResourceStrings.GetString(478748973))
                    fileEncoding = System.Text.Encoding.UTF32
                Case strHdr.StartsWith(ResourceStrings.GetString(478748979))
                    fileEncoding = System.Text.Encoding.BigEndianUnicode
                Case strHdr.StartsWith(ResourceStrings.GetString(478748943))
                    fileEncoding = System.Text.Encoding.Unicode
                Case strHdr.StartsWith(ResourceStrings.GetString(478748955))
                    fileEncoding = Nothing
                Case strHdr.StartsWith(ResourceStrings.GetString(478748948))
                    fileEncoding = Nothing
                Case strHdr.StartsWith(ResourceStrings.GetString(478749434))
                    fileEncoding = Nothing
                Case strHdr.StartsWith(ResourceStrings.GetString(478749384))
                    fileEncoding = Nothing
                Case strHdr.StartsWith(ResourceStrings.GetString(478749392))
                    fileEncoding = Nothing
            End Select
        End If

        source.Close()

        Return fileEncoding
    End Function

#End Region

#Region "MODE"
    ''' <summary>
    ''' A three-state button driven by its caption: "&amp;Demo" or "&amp;Replace" starts a run,
    ''' "&amp;Stop!" asks to stop it, and "Working.." resets the results for a new run. Re-entry
    ''' during a run happens through the DoEvents call in the loop.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Static so that the value set by the "&Stop!" click, which runs re-entrantly during
        ' DoEvents, is still visible to the loop in the outer call.
        Static blnStop As Boolean
        Dim intReplaces As Integer
        Dim intErrors As Integer
        Dim intFound As Integer
        Dim intNotFound As Integer
        Dim intTotal As Integer
        Dim strContent As String
        Dim strLines() As String
        Dim blnFound As Boolean
        Dim enc As System.Text.Encoding
        Dim intPos As Integer
        Dim intStart As Integer
        Dim strInfoMsg As String

        ' Reset on every click; the stop branch may set it back to True straight after.
        blnStop = False

        If (Me.btnGo.Text = "&Demo") Or (Me.btnGo.Text = "&Replace") Then
            ' Check to see input
            If Me.lstFiles.Items.Count = 0 Then
                MsgBox(ResourceStrings.GetString(478756565), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478756488))
                Exit Sub
            End If

            If Me.txtFind.Text = String.Empty Then
                MsgBox(ResourceStrings.GetString(478756505), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478756431))
                Me.txtFind.Focus()
                Exit Sub
            End If

            Select Case Me.gModeStatus
                Case SearchMode.ReplaceMode
                    ' A find text equal to the replace text would rewrite files with no change, so
                    ' the run is refused before any confirmation.
                    If Me.txtFind.Text = Me.txtReplace.Text Then
                        MsgBox(ResourceStrings.GetString(478756435), MsgBoxStyle.Exclamation, ResourceStrings.GetString(478756352))
                        Me.txtReplace.SelectAll()
                        Me.txtReplace.Focus()
                        Exit Sub
                    End If

                    If MsgBox(ResourceStrings.GetString(478756840), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Replace Mode") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                Case SearchMode.DemoMode
                    If MsgBox(ResourceStrings.GetString(478756774), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "&Demo") = MsgBoxResult.No Then
                        Exit Sub
                    End If
            End Select

            Me.Cursor = Cursors.WaitCursor
            ' Set before the loop so that FormClosing refuses to close while DoEvents is running.
            Me.blnProcessing = True

            intFound = 0
            intNotFound = 0
            intErrors = 0
            intTotal = Me.lstFiles.Items.Count

            ' Save the settings
            AppGlobals.Settings.SaveOption(AppSettings.Name.Mode, CStr(CInt(Me.gModeStatus)))
            AppGlobals.Settings.SaveOption(AppSettings.Name.FindText, Me.txtFind.Text)
            AppGlobals.Settings.SaveOption(AppSettings.Name.ReplaceText, Me.txtReplace.Text)

            Me.btnGo.Text = "&Stop!"
            Me.btnGo.Cursor = Cursors.Default
            ' These controls stay disabled during the run because DoEvents would otherwise let the
            ' list or options change while it is being walked.
            Me.gbFiles.Enabled = False
            Me.tsFiles.Enabled = False
            Me.gbContent.Enabled = False
            Me.MenuStrip1.Enabled = False
            ' One step per listed file; every file, found or not or failed, reaches PerformStep
            ' below.
            Me.PB.Maximum = Me.lstFiles.Items.Count

            Me.lstFiles.BeginUpdate()

            intReplaces = 0
            strContent = String.Empty

            For Each lvi As ListViewItem In Me.lstFiles.Items
                ' Checked at the top of each file, so a stop request lets the current file finish
                ' before the loop exits.
                If blnStop Then
                    Exit For
                End If

                Try
                    ' The encoding is needed only for writing back. A Nothing result is turned
                    ' into an exception so that the file goes through the same error path as any
                    ' I/O failure.
                    enc = CheckFileEncoding(lvi.Text)
                    If enc Is Nothing Then
                        Throw New Exception(ResourceStrings.GetString(478756731))
                    End If

                    blnFound = False
                    ' An empty string here, rather than Nothing, is how the details menu tells
                    ' "processed" from "never processed".
                    lvi.Tag = String.Empty
                    intReplaces = 0

                    Me.lblStatus.Text = ResourceStrings.GetString(478756694) + CStr(lvi.Index + 1) + ResourceStrings.GetString(478756671) + CStr(intTotal)

                    strContent = IO.File.ReadAllText(lvi.Text)

                    ' A quick whole-file check first. Files without the text are marked and left
                    ' by Exit Try, which jumps past End Try, so the progress step still runs.
                    If Me.chkMatchCase.Checked Then
                        If strContent.Contains(Me.txtFind.Text) Then
                            blnFound = True
                            lvi.ForeColor = Color.Green
                            lvi.ImageIndex = 0
                            intFound += 1
                        Else
                            intNotFound += 1
                            lvi.SubItems(1).Text = ResourceStrings.GetString(478756660)
                            Exit Try
                        End If
                    Else
                        If strContent.ToLower.Contains(Me.txtFind.Text.ToLower) Then
                            blnFound = True
                            lvi.ForeColor = Color.Green
                            lvi.ImageIndex = 0
                            intFound += 1
                        Else
                            intNotFound += 1
                            lvi.SubItems(1).Text = ResourceStrings.GetString(478756660)
                            Exit Try
                        End If
                    End If

                    ' The content is split on a separator from resources, and the same separator
                    ' rejoins the lines at write-back, so line breaks are kept as found.
                    strLines = strContent.Split(New String() {ResourceStrings.GetString(478756620)}, StringSplitOptions.None)

                    For intLine As Integer = 0 To strLines.Length - 1
                        intPos = -1
                        intStart = 0

                        ' Scans one line for every occurrence from intStart onward. The position
                        ' record in Tag is 1-based within the line as it stands after earlier
                        ' replacements on that line.
                        Do While intStart < strLines(intLine).Length
                            If Me.chkMatchCase.Checked Then
                                intPos = strLines(intLine).IndexOf(Me.txtFind.Text, intStart)
                            Else
                                intPos = strLines(intLine).IndexOf(Me.txtFind.Text, intStart, StringComparison.CurrentCultureIgnoreCase)
                            End If

                            If intPos = -1 Or intPos > strLines(intLine).Length - 1 Then
                                Exit Do
                            End If

                            intReplaces += 1

                            If Me.gModeStatus = SearchMode.DemoMode Then
                                ' Demo advances by one character, so overlapping hits count:
                                ' finding "aa" in "aaa" hits at 0 and 1, giving 2.
                                intStart = intPos + 1
                            ElseIf Me.gModeStatus = SearchMode.ReplaceMode Then
                                strLines(intLine) = strLines(intLine).Remove(intPos, Me.txtFind.Text.Length)
                                strLines(intLine) = strLines(intLine).Insert(intPos, Me.txtReplace.Text)
                                ' Scanning resumes after the inserted text, so a replacement
                                ' containing the find text is not matched again. For example,
                                ' replacing "a" with "aa" in "a" gives "aa" and ends with intStart
                                ' 2.
                                intStart = intPos + Me.txtReplace.Text.Length
                            End If

                            ' Appends one record per hit with 1-based line and column. A hit at
                            ' index 4 on line index 2 records 3 and 5.
                            lvi.Tag = lvi.Tag + (ResourceStrings.GetString(478756635) & CStr(intLine + 1) & ResourceStrings.GetString(478756631) & ResourceStrings.GetString(478748911) & CStr(intPos + 1) & ")" & ResourceStrings.GetString(478756620))
                        Loop
                    Next

                    lvi.SubItems(1).Text = CStr(intReplaces)

                    ' Files are written only in Replace mode after a hit. WriteAllText with the
                    ' detected encoding keeps a UTF-8 file with a signature written with one, and
                    ' one without written without.
                    If Me.gModeStatus = SearchMode.ReplaceMode And blnFound Then
                        strContent = Join(strLines, ResourceStrings.GetString(478756620))
                        My.Computer.FileSystem.WriteAllText(lvi.Text, strContent, False, enc)
                    End If
                Catch exc As Exception
                    ' Index 1 is the error icon added second in Load; the message is appended to
                    ' the error log form, which is shown after the run.
                    lvi.ForeColor = Color.Red
                    lvi.ImageIndex = 1
                    intErrors += 1

                    frmErrors.TxtErrors.Text &= ResourceStrings.GetString(478748915) & lvi.Text & ResourceStrings.GetString(478748887) & exc.Message & ResourceStrings.GetString(478748857)
                End Try

                Me.PB.PerformStep()
                ' Keeps the window painting and lets the Stop click be handled; it is also why the
                ' closing check and disabled controls above are needed.
                Application.DoEvents()
            Next

            ' Orders the results by column 1 descending once, then clears the comparer as in the
            ' column-click handler.
            Me.lstFiles.ListViewItemSorter = New ListViewItemComparer(1, SortOrder.Descending)
            Me.lstFiles.ListViewItemSorter = Nothing

            Me.lstFiles.EndUpdate()

            ' Once the run ends, the list stays locked: the toolbar stays disabled, the texts stay
            ' read-only and dropping is off until the "Working.." click resets everything.
            Me.blnProcessing = False
            Me.gbFiles.Enabled = True
            Me.gbContent.Enabled = True
            Me.txtFind.ReadOnly = True
            Me.txtReplace.ReadOnly = True
            Me.MenuStrip1.Enabled = True
            Me.btnGo.Text = "Working.."
            Me.lstFiles.AllowDrop = False

            frmErrors.Text = ResourceStrings.GetString(478748803) + CStr(intErrors) + ")"

            If blnStop Then
                Me.lblStatus.Text = ResourceStrings.GetString(478748828)
            Else
                Me.lblStatus.Text = ResourceStrings.GetString(478748770)
            End If

            Me.lblStatus.Text &= CStr(intFound) + ResourceStrings.GetString(478748784)

            If intNotFound > 0 Then
                Me.lblStatus.Text &= ResourceStrings.GetString(478748762) + CStr(intNotFound) + ResourceStrings.GetString(478748753)
            End If

            If intErrors > 0 Then
                Me.lblStatus.Text &= ResourceStrings.GetString(478748762) + CStr(intErrors) + ResourceStrings.GetString(478748729)
                ' The hand cursor also acts as the flag lblStatus_Click checks before reopening
                ' the error log.
                Me.lblStatus.Cursor = Cursors.Hand
                Me.lblStatus.ForeColor = Color.Red

                MsgBox(Me.lblStatus.Text, MsgBoxStyle.Exclamation, ResourceStrings.GetString(478748680))

                frmErrors.Show(Me)
            Else
                Me.lblStatus.Text &= "."

                MsgBox(Me.lblStatus.Text, MsgBoxStyle.Information, ResourceStrings.GetString(478748692))
            End If

            Me.Cursor = Cursors.Default
        ElseIf Me.btnGo.Text = "&Stop!" Then
            ' Ask before stopping the running process
            strInfoMsg = String.Empty

            ' The question text depends on the mode; answering No leaves blnStop False and the run
            ' continues.
            Select Case Me.gModeStatus
                Case SearchMode.DemoMode
                    strInfoMsg = ResourceStrings.GetString(478749157)
                Case SearchMode.ReplaceMode
                    strInfoMsg = ResourceStrings.GetString(478749099)
            End Select

            If MsgBox(strInfoMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                blnStop = True
            End If
        ElseIf (Me.btnGo.Text = "Working..") Then

            ' Clears every per-run mark so the same list can be run again; setting Tag to Nothing
            ' makes the details menu report the item as unprocessed.
            Me.Cursor = Cursors.WaitCursor

            ' Reset values
            Me.PB.Value = 0
            Me.lblStatus.Text = "Waiting.."
            Me.lblStatus.ForeColor = Color.Black
            Me.lblStatus.Cursor = Cursors.Default
            frmErrors.Text = "Error Log"
            frmErrors.TxtErrors.Text = String.Empty

            For Each lvi As ListViewItem In Me.lstFiles.Items
                ' Change the color if file has been proccessed
                If lvi.ForeColor <> Color.Black Then
                    lvi.ForeColor = Color.Black
                End If

                ' ... Change back icon back
                If lvi.ImageIndex <> -1 Then
                    lvi.ImageIndex = -1
                End If

                ' ... Reset tag details value
                If Not IsNothing(lvi.Tag) Then
                    lvi.Tag = Nothing
                End If

                ' ... Set label for number of changes to none (if changed)
                If lvi.SubItems(1).Text <> String.Empty Then
                    lvi.SubItems(1).Text = String.Empty
                End If
            Next

            ' Re-enable the files toolbar
            Me.tsFiles.Enabled = True

            ' Enable drag 'n' drop
            Me.lstFiles.AllowDrop = True

            ' Enable text boxes
            Me.txtFind.ReadOnly = False
            Me.txtReplace.ReadOnly = False

            ' Set button allowing users to start a new process
            Select Case Me.gModeStatus
                Case SearchMode.DemoMode
                    Me.btnGo.Text = "&Demo"
                Case SearchMode.ReplaceMode
                    Me.btnGo.Text = "&Replace"
            End Select

            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region

#Region "STATUS LABEL"
    ''' <summary>
    ''' Acts only after a run with errors, which is when the label is given the hand cursor. The
    ''' error log window is restored and activated if open, otherwise shown owned by this form.
    ''' </summary>
    Private Sub lblStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStatus.Click
        If Me.lblStatus.Cursor = Cursors.Hand Then
            If frmErrors.Visible Then
                If frmErrors.WindowState = FormWindowState.Minimized Then
                    frmErrors.WindowState = FormWindowState.Normal
                End If

                frmErrors.Activate()
            Else
                frmErrors.Show(Me)
            End If
        End If
    End Sub
#End Region

#End Region

#Region "COUNTER FOR FILES IN GROUP BOX"
    ''' <summary>
    ''' Called after every list change, since the caption is not bound to the item count. With an
    ''' empty list the "#" format yields no digits, so the caption reads "Files ()".
    ''' </summary>
    Public Sub UpdateFileCount()
        Me.gbFiles.Text = "Files (" + Format(Me.lstFiles.Items.Count, "#") + ")"
    End Sub
#End Region

#Region "MISC"

    ''' <summary>
    ''' Saved on every toggle, including the change made when Load sets the box from the stored
    ''' option.
    ''' </summary>
    Private Sub chkMatchCase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMatchCase.CheckedChanged
        ' Save
        AppGlobals.Settings.SaveOption(AppSettings.Name.MatchCase, CStr(Me.chkMatchCase.Checked))
    End Sub

#Region "FILES LIST"

    Private Sub lstFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFiles.SelectedIndexChanged
    End Sub

#End Region

#End Region

#Region "LINKS"
    ''' <summary>
    ''' Opens the options dialog with its first tab selected.
    ''' </summary>
    Private Sub lblFileExtensions_E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFileExtensions.Click
        Me.Cursor = Cursors.WaitCursor

        frmOptions.TabControl1.SelectedIndex = 0
        frmOptions.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
