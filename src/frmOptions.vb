''' <summary>
''' Options dialog that loads saved settings into its controls on Load and writes them back through
''' AppGlobals.Settings.SaveOption only when OK is clicked. The user sets a default click action and
''' edits a list of file extensions to ignore. One button both adds and removes extensions. Its Text
''' is the mode: focus handlers set it, and the Click and TextChanged handlers branch on it. New and
''' edited extensions are stored trimmed and lower-cased, so ItemInList can compare them with plain
''' equality. On OK the list is joined into one comma-separated setting and
''' AppGlobals.IgnoredExtensions is reassigned.
''' </summary>
Public Class frmOptions

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'set defaults
        Me.cmbDefaultClickAction.SelectedIndex = CInt(AppGlobals.Settings.Opt(AppSettings.Name.DefaultClickAction))
        Me.cmbDefaultClickAction.Select()

        Me.chkIgnoreFileExtensions.Checked = CBool(AppGlobals.Settings.Opt(AppSettings.Name.IgnoreFileExtensions))
        ' Set directly because CheckedChanged fires only when the value changes, so an unchanged
        ' checkbox would otherwise leave the group's state as designed.
        Me.GroupBox2.Enabled = Me.chkIgnoreFileExtensions.Checked
        Me.lstFileExtensions.Items.Clear()

        ' RemoveEmptyEntries drops blanks, so "txt,,log" gives two items and an empty setting
        ' gives none.
        Dim extensions() As String = AppGlobals.Settings.Opt(AppSettings.Name.FileExtensionsToIgnore).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

        If Not IsNothing(extensions) Then

            For Each ext As String In extensions
                Me.lstFileExtensions.Items.Add(ext)
            Next

        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        ' The index is saved as text, for example 2 becomes "2", and Load reads it back with CInt.
        AppGlobals.Settings.SaveOption(AppSettings.Name.DefaultClickAction, CStr(Me.cmbDefaultClickAction.SelectedIndex))

        Dim extensions As String = String.Empty

        ' Items "txt" and "log" build "txt,log,". The trailing comma is trimmed to "txt,log", and
        ' an empty list saves an empty string.
        For Each item As ListViewItem In Me.lstFileExtensions.Items
            extensions &= item.Text & ","
        Next

        If extensions.EndsWith(",") Then
            extensions = extensions.TrimEnd(","c)
        End If

        AppGlobals.Settings.SaveOption(AppSettings.Name.FileExtensionsToIgnore, extensions)
        AppGlobals.Settings.SaveOption(AppSettings.Name.IgnoreFileExtensions, CStr(Me.chkIgnoreFileExtensions.Checked))

        ' The global list is replaced only here, so closing the form any other way leaves it and
        ' the saved settings unchanged.
        AppGlobals.IgnoredExtensions = AppGlobals.FileExtensionsArray()

        Me.Cursor = Cursors.Default

        Me.Close()

    End Sub

    Private Sub cmbDefaultClickAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDefaultClickAction.SelectedIndexChanged

        ' Cases follow the combo's item order. Any other index, such as -1, leaves the label text
        ' as it was.
        Select Case Me.cmbDefaultClickAction.SelectedIndex

            Case 0 'Select Rows

                Me.lblDefaultClickDescription.Text = "Selects each of the clicked rows"

            Case 1 'Toggle Row

                Me.lblDefaultClickDescription.Text = "Toggles the selection value on each clicked row"

            Case 2 'Check Rows

                Me.lblDefaultClickDescription.Text = "Checks each of the clicked rows"


        End Select

    End Sub

    Private Sub lstFileExtensions_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lstFileExtensions.AfterLabelEdit

        ' The ListView passes a Nothing label when the edit ends without a change, and cancelling
        ' keeps the old text.
        If IsNothing(e.Label) Then
            e.CancelEdit = True
        Else

            If ItemInList(e.Label) Then

                MsgBox("The file extension '" & e.Label.Trim.ToLower & "' has already been added", MsgBoxStyle.Exclamation)
                e.CancelEdit = True

            Else

                ' Stored trimmed and lower-cased, as Add stores it, for ItemInList.
                e.CancelEdit = True
                ' CancelEdit stops the control from applying the raw label after this handler, so
                ' the normalized text written here remains.
                Me.lstFileExtensions.Items(e.Item).Text = e.Label.Trim.ToLower

            End If

        End If

    End Sub

    Private Sub txtFileExtension_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFileExtension.GotFocus

        ' Focus in the text box puts the button in add mode, and AcceptButton makes Enter trigger
        ' an add.
        Me.btnAddFileExtension.Text = "Add"
        Me.AcceptButton = Me.btnAddFileExtension
    End Sub

    Private Sub frmOptions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set on Shown rather than Load because a control on a form that is not yet
        ' visible cannot take focus.
        Me.txtFileExtension.Focus()
    End Sub

    Private Sub frmOptions_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Not Me.Visible Then
            ' The mode resets when the form hides, so reopening it starts in add mode.
            Me.btnAddFileExtension.Text = "Add"

        End If

    End Sub

    Private Sub lstFileExtensions_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFileExtensions.GotFocus
        ' AcceptButton is left unchanged here, so pressing Enter while the list has focus clicks
        ' the button in remove mode.
        Me.btnAddFileExtension.Text = "Remove"
    End Sub

    ''' <summary>
    ''' The button text is the mode flag ("Add" or "Remove"), and the image is swapped here to
    ''' follow it.
    ''' </summary>
    Private Sub btnAddFileExtension_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddFileExtension.TextChanged

        ' Lower-casing makes the match ignore case. Any text other than add or remove leaves the
        ' image as it is.
        Dim buttonText As String = Me.btnAddFileExtension.Text.ToLower

        Select Case buttonText

            Case "add"

                Me.btnAddFileExtension.Image = Icons.delete

            Case "remove"

                Me.btnAddFileExtension.Image = Icons.addImage

        End Select


    End Sub

    Private Sub btnAddFileExtension_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFileExtension.Click

        ' The mode comes from the button text set by the focus handlers. Clicking the button does
        ' not change that text, so a click after selecting in the list still removes.
        Dim mode As String = Me.btnAddFileExtension.Text.ToLower
        Dim result As MsgBoxResult

        Select Case mode

            Case "add"

                ' Whitespace-only input counts as empty.
                If Me.txtFileExtension.Text.Trim = String.Empty Then

                    MsgBox("Please enter a file extension then click Add", MsgBoxStyle.Information)
                    Me.txtFileExtension.Focus()

                Else


                    If ItemInList(Me.txtFileExtension.Text) Then

                        MsgBox("The file extension '" & Me.txtFileExtension.Text.Trim.ToLower & "' has already been added", MsgBoxStyle.Exclamation)
                        Me.txtFileExtension.Focus()

                    Else

                        ' Input such as " .TXT " is stored as ".txt".
                        Dim item As New ListViewItem(Me.txtFileExtension.Text.Trim.ToLower)
                        Me.lstFileExtensions.Items.Add(item)

                        With Me.lstFileExtensions

                            ' Only the new item ends up selected, and it is scrolled into view.
                            .SelectedItems.Clear()

                            item.Selected = True
                            .EnsureVisible(item.Index)

                        End With

                        ' Refocusing the text box keeps the button in add mode for the next entry.
                        Me.txtFileExtension.Text = String.Empty
                        Me.txtFileExtension.Focus()

                    End If


                End If

            Case "remove"

                If Me.lstFileExtensions.SelectedItems.Count = 0 Then

                    MsgBox("You must first select a file extension(s) to remove", MsgBoxStyle.Information)
                    Me.lstFileExtensions.Focus()

                Else

                    result = MsgBox("Are you sure you want to remove these file extension(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)

                    If result = MsgBoxResult.No Then

                        Me.lstFileExtensions.Focus()

                    Else

                        For Each item As ListViewItem In Me.lstFileExtensions.SelectedItems
                            item.Remove()
                        Next

                    End If

                End If

        End Select

    End Sub

    ''' <summary>
    ''' This is a linear scan that returns False for an empty list. It normalizes only the argument,
    ''' so "  TXT" matches a stored "txt", but a stored item that is not lower-case never matches.
    ''' </summary>
    Private Function ItemInList(ByVal item As String) As Boolean

        Dim returnedValue As Boolean

        For i As Integer = 0 To Me.lstFileExtensions.Items.Count - 1

            Dim itemValue As String = item.Trim.ToLower
            Dim listItemValue As String = Me.lstFileExtensions.Items(i).Text

            If itemValue = listItemValue Then
                returnedValue = True
                Exit For
            End If

        Next

        Return returnedValue

    End Function


    Private Sub chkIgnoreFileExtensions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIgnoreFileExtensions.CheckedChanged
        ' This keeps the extension group enabled only while ignoring is switched on, as Load sets
        ' it.
        Me.GroupBox2.Enabled = Me.chkIgnoreFileExtensions.Checked


    End Sub
End Class
