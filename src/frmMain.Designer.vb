<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCenterScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.gbFiles = New System.Windows.Forms.GroupBox
        Me.lstFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmsFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOpenWithNotepad = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenWithWordpad = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.imgList_Files = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.tsFiles = New System.Windows.Forms.ToolStrip
        Me.tsbAddFiles = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuAdd_Files = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd_Folder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbRemoveFiles = New System.Windows.Forms.ToolStripSplitButton
        Me.mnuRemove_ClearList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.cmbMode = New System.Windows.Forms.ToolStripComboBox
        Me.lblFileExtensions = New System.Windows.Forms.ToolStripLabel
        Me.gbContent = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtReplace = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.gbProcess = New System.Windows.Forms.GroupBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnGo = New System.Windows.Forms.Button
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.gbOptions = New System.Windows.Forms.GroupBox
        Me.chkMatchCase = New System.Windows.Forms.CheckBox
        Me.MenuStrip1.SuspendLayout()
        Me.gbFiles.SuspendLayout()
        Me.cmsFiles.SuspendLayout()
        Me.tsFiles.SuspendLayout()
        Me.gbContent.SuspendLayout()
        Me.gbProcess.SuspendLayout()
        Me.gbOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTools, Me.mnuAbout})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(496, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCenterScreen})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(41, 20)
        Me.mnuView.Text = "View"
        '
        'mnuCenterScreen
        '
        Me.mnuCenterScreen.Name = "mnuCenterScreen"
        Me.mnuCenterScreen.Size = New System.Drawing.Size(154, 22)
        Me.mnuCenterScreen.Text = "Centre Screen"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(44, 20)
        Me.mnuTools.Text = ResourceStrings.GetString(478754455)
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(134, 22)
        Me.mnuOptions.Text = ResourceStrings.GetString(478754417)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(48, 20)
        Me.mnuAbout.Text = "About"
        '
        'gbFiles
        '
        Me.gbFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFiles.Controls.Add(Me.lstFiles)
        Me.gbFiles.Controls.Add(Me.Label3)
        Me.gbFiles.Controls.Add(Me.tsFiles)
        Me.gbFiles.Location = New System.Drawing.Point(12, 27)
        Me.gbFiles.Name = "gbFiles"
        Me.gbFiles.Size = New System.Drawing.Size(472, 155)
        Me.gbFiles.TabIndex = 1
        Me.gbFiles.TabStop = False
        Me.gbFiles.Text = "Files"
        '
        'lstFiles
        '
        Me.lstFiles.AllowDrop = True
        Me.lstFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstFiles.ContextMenuStrip = Me.cmsFiles
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFiles.FullRowSelect = True
        Me.lstFiles.HideSelection = False
        Me.lstFiles.Location = New System.Drawing.Point(3, 42)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.ShowItemToolTips = True
        Me.lstFiles.Size = New System.Drawing.Size(466, 110)
        Me.lstFiles.SmallImageList = Me.imgList_Files
        Me.lstFiles.TabIndex = 1
        Me.lstFiles.UseCompatibleStateImageBehavior = False
        Me.lstFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Filename"
        Me.ColumnHeader1.Width = 350
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Replaces"
        Me.ColumnHeader2.Width = 90
        '
        'cmsFiles
        '
        Me.cmsFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowDetails, Me.ToolStripSeparator3, Me.mnuOpenWithNotepad, Me.mnuOpenWithWordpad, Me.ToolStripSeparator1, Me.mnuRemove})
        Me.cmsFiles.Name = "cmsFiles"
        Me.cmsFiles.Size = New System.Drawing.Size(182, 104)
        '
        'mnuShowDetails
        '
        Me.mnuShowDetails.Image = Icons.iconDetails
        Me.mnuShowDetails.Name = "mnuShowDetails"
        Me.mnuShowDetails.Size = New System.Drawing.Size(181, 22)
        Me.mnuShowDetails.Text = ResourceStrings.GetString(478754781)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(178, 6)
        '
        'mnuOpenWithNotepad
        '
        Me.mnuOpenWithNotepad.Image = Icons.iconFile_Txt
        Me.mnuOpenWithNotepad.Name = "mnuOpenWithNotepad"
        Me.mnuOpenWithNotepad.Size = New System.Drawing.Size(181, 22)
        Me.mnuOpenWithNotepad.Text = "Open with Notepad"
        '
        'mnuOpenWithWordpad
        '
        Me.mnuOpenWithWordpad.Image = Icons.iconFile_Rtb
        Me.mnuOpenWithWordpad.Name = "mnuOpenWithWordpad"
        Me.mnuOpenWithWordpad.Size = New System.Drawing.Size(181, 22)
        Me.mnuOpenWithWordpad.Text = "Open with Wordpad"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
        '
        'mnuRemove
        '
        Me.mnuRemove.Image = Icons.iconDelete
        Me.mnuRemove.Name = "mnuRemove"
        Me.mnuRemove.Size = New System.Drawing.Size(181, 22)
        Me.mnuRemove.Text = "Remove"
        '
        'imgList_Files
        '
        Me.imgList_Files.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList_Files.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList_Files.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(3, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(466, 1)
        Me.Label3.TabIndex = 4
        '
        'tsFiles
        '
        Me.tsFiles.BackColor = System.Drawing.Color.Transparent
        Me.tsFiles.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAddFiles, Me.tsbRemoveFiles, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.cmbMode, Me.lblFileExtensions})
        Me.tsFiles.Location = New System.Drawing.Point(3, 16)
        Me.tsFiles.Name = "tsFiles"
        Me.tsFiles.ShowItemToolTips = False
        Me.tsFiles.Size = New System.Drawing.Size(466, 25)
        Me.tsFiles.TabIndex = 0
        Me.tsFiles.Text = "Files"
        '
        'tsbAddFiles
        '
        Me.tsbAddFiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd_Files, Me.mnuAdd_Folder})
        Me.tsbAddFiles.Image = Icons.iconAdd
        Me.tsbAddFiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddFiles.Name = "tsbAddFiles"
        Me.tsbAddFiles.Size = New System.Drawing.Size(55, 22)
        Me.tsbAddFiles.Text = "Add"
        Me.tsbAddFiles.ToolTipText = "Add File(s)"
        '
        'mnuAdd_Files
        '
        Me.mnuAdd_Files.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAdd_Files.Name = "mnuAdd_Files"
        Me.mnuAdd_Files.Size = New System.Drawing.Size(152, 22)
        Me.mnuAdd_Files.Text = "File(s)"
        '
        'mnuAdd_Folder
        '
        Me.mnuAdd_Folder.Name = "mnuAdd_Folder"
        Me.mnuAdd_Folder.Size = New System.Drawing.Size(152, 22)
        Me.mnuAdd_Folder.Text = "Folder"
        '
        'tsbRemoveFiles
        '
        Me.tsbRemoveFiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemove_ClearList})
        Me.tsbRemoveFiles.Image = Icons.iconDelete
        Me.tsbRemoveFiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRemoveFiles.Name = "tsbRemoveFiles"
        Me.tsbRemoveFiles.Size = New System.Drawing.Size(78, 22)
        Me.tsbRemoveFiles.Text = "Remove"
        Me.tsbRemoveFiles.ToolTipText = "Remove file(s) from list"
        '
        'mnuRemove_ClearList
        '
        Me.mnuRemove_ClearList.Name = "mnuRemove_ClearList"
        Me.mnuRemove_ClearList.Size = New System.Drawing.Size(129, 22)
        Me.mnuRemove_ClearList.Text = "Clear List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(37, 22)
        Me.ToolStripLabel1.Text = "Mode:"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmbMode.Items.AddRange(New Object() {"Demo Mode", "Replace Mode"})
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(121, 25)
        '
        'lblFileExtensions
        '
        Me.lblFileExtensions.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblFileExtensions.ForeColor = System.Drawing.Color.Blue
        Me.lblFileExtensions.IsLink = True
        Me.lblFileExtensions.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblFileExtensions.Name = "lblFileExtensions"
        Me.lblFileExtensions.Size = New System.Drawing.Size(78, 22)
        Me.lblFileExtensions.Text = "File extensions"
        Me.lblFileExtensions.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'gbContent
        '
        Me.gbContent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbContent.Controls.Add(Me.Label2)
        Me.gbContent.Controls.Add(Me.txtReplace)
        Me.gbContent.Controls.Add(Me.Label1)
        Me.gbContent.Controls.Add(Me.txtFind)
        Me.gbContent.Location = New System.Drawing.Point(12, 188)
        Me.gbContent.Name = "gbContent"
        Me.gbContent.Size = New System.Drawing.Size(472, 139)
        Me.gbContent.TabIndex = 2
        Me.gbContent.TabStop = False
        Me.gbContent.Text = "Content"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Replace with:"
        '
        'txtReplace
        '
        Me.txtReplace.AcceptsReturn = True
        Me.txtReplace.AcceptsTab = True
        Me.txtReplace.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReplace.Location = New System.Drawing.Point(86, 76)
        Me.txtReplace.Multiline = True
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReplace.Size = New System.Drawing.Size(380, 51)
        Me.txtReplace.TabIndex = 11
        Me.txtReplace.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Replace text:"
        '
        'txtFind
        '
        Me.txtFind.AcceptsReturn = True
        Me.txtFind.AcceptsTab = True
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.Location = New System.Drawing.Point(86, 19)
        Me.txtFind.Multiline = True
        Me.txtFind.Name = "txtFind"
        Me.txtFind.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFind.Size = New System.Drawing.Size(380, 51)
        Me.txtFind.TabIndex = 9
        Me.txtFind.WordWrap = False
        '
        'gbProcess
        '
        Me.gbProcess.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbProcess.Controls.Add(Me.lblStatus)
        Me.gbProcess.Controls.Add(Me.btnGo)
        Me.gbProcess.Controls.Add(Me.PB)
        Me.gbProcess.Location = New System.Drawing.Point(12, 381)
        Me.gbProcess.Name = "gbProcess"
        Me.gbProcess.Size = New System.Drawing.Size(472, 77)
        Me.gbProcess.TabIndex = 3
        Me.gbProcess.TabStop = False
        Me.gbProcess.Text = "Process"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(83, 23)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 13)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "Waiting.."
        '
        'btnGo
        '
        Me.btnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGo.Location = New System.Drawing.Point(6, 17)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(71, 25)
        Me.btnGo.TabIndex = 6
        Me.btnGo.Text = "&Go!"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'PB
        '
        Me.PB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB.Location = New System.Drawing.Point(6, 48)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(460, 23)
        Me.PB.Step = 1
        Me.PB.TabIndex = 5
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "All Files (*.*)|*.*|Text Files (*.txt)|*.txt|Wordpad Documents (*.rtf)|*.rtf|Hyper" & _
            "Text Markup Language (*.htm, *.html)|*.htm;*.html"
        Me.dlgOpen.Multiselect = True
        Me.dlgOpen.Title = "Add File(s)"
        '
        'dlgFolder
        '
        Me.dlgFolder.Description = "Select a folder with the files you want to process"
        Me.dlgFolder.ShowNewFolderButton = False
        '
        'gbOptions
        '
        Me.gbOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOptions.Controls.Add(Me.chkMatchCase)
        Me.gbOptions.Location = New System.Drawing.Point(12, 333)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(472, 42)
        Me.gbOptions.TabIndex = 4
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "Options"
        '
        'chkMatchCase
        '
        Me.chkMatchCase.AutoSize = True
        Me.chkMatchCase.Location = New System.Drawing.Point(6, 19)
        Me.chkMatchCase.Name = "chkMatchCase"
        Me.chkMatchCase.Size = New System.Drawing.Size(83, 17)
        Me.chkMatchCase.TabIndex = 0
        Me.chkMatchCase.Text = "Match case"
        Me.chkMatchCase.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 470)
        Me.Controls.Add(Me.gbOptions)
        Me.Controls.Add(Me.gbProcess)
        Me.Controls.Add(Me.gbFiles)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.gbContent)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(504, 456)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Content Replacer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.gbFiles.ResumeLayout(False)
        Me.gbFiles.PerformLayout()
        Me.cmsFiles.ResumeLayout(False)
        Me.tsFiles.ResumeLayout(False)
        Me.tsFiles.PerformLayout()
        Me.gbContent.ResumeLayout(False)
        Me.gbContent.PerformLayout()
        Me.gbProcess.ResumeLayout(False)
        Me.gbProcess.PerformLayout()
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCenterScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbFiles As System.Windows.Forms.GroupBox
    Friend WithEvents tsFiles As System.Windows.Forms.ToolStrip
    Friend WithEvents lstFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbContent As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReplace As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents gbProcess As System.Windows.Forms.GroupBox
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmsFiles As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpenWithNotepad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenWithWordpad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents imgList_Files As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tsbRemoveFiles As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mnuRemove_ClearList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbMode As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tsbAddFiles As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuAdd_Files As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdd_Folder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents lblFileExtensions As System.Windows.Forms.ToolStripLabel

End Class
