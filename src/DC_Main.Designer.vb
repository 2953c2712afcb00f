Partial Class DC_Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DC_Main))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.menuFileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mImport = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mExportMarked = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mView = New System.Windows.Forms.ToolStripMenuItem
        Me.mPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.ScanWindowItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveMissingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuOptionsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mScanSubChk = New System.Windows.Forms.ToolStripMenuItem
        Me.mSysScan = New System.Windows.Forms.ToolStripMenuItem
        Me.IgnoreReparseItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CountHardLinksItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mIgHardLink = New System.Windows.Forms.ToolStripMenuItem
        Me.mIgZero = New System.Windows.Forms.ToolStripMenuItem
        Me.FuzzyNamesItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhoneticNamesItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditDistanceItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadMp3TagsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadImageTagsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScanMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mWinSys = New System.Windows.Forms.ToolStripMenuItem
        Me.mProgfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mExeDll = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator8 = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveOrphansItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mSelLang = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsDialogItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mInstruct = New System.Windows.Forms.ToolStripMenuItem
        Me.mVisitWeb = New System.Windows.Forms.ToolStripMenuItem
        Me.mUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusTextLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusCountLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.MainTabs = New System.Windows.Forms.TabControl
        Me.SettingsTabPage = New System.Windows.Forms.TabPage
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.FolderGroupBox = New System.Windows.Forms.GroupBox
        Me.EnterManualButton = New System.Windows.Forms.Button
        Me.RefreshFolderTreeButton = New System.Windows.Forms.Button
        Me.SelFolderBtn = New System.Windows.Forms.Button
        Me.RemoveBtn = New System.Windows.Forms.Button
        Me.AddBtn = New System.Windows.Forms.Button
        Me.PathListView = New System.Windows.Forms.ListView
        Me.ThumbnailImages = New System.Windows.Forms.ImageList(Me._components)
        Me.FolderTreeGroup = New System.Windows.Forms.GroupBox
        Me.FolderTree = New System.Windows.Forms.TreeView
        Me.DateOptionsGroup = New System.Windows.Forms.GroupBox
        Me.CreationDateRadio = New System.Windows.Forms.RadioButton
        Me.LastWriteDateRadio = New System.Windows.Forms.RadioButton
        Me.AnyDateRadio = New System.Windows.Forms.RadioButton
        Me.MinDatePicker = New System.Windows.Forms.DateTimePicker
        Me.MaxDatePicker = New System.Windows.Forms.DateTimePicker
        Me.MaxDateLbl = New System.Windows.Forms.Label
        Me.MinDateLbl = New System.Windows.Forms.Label
        Me.SizeRangeGroup = New System.Windows.Forms.GroupBox
        Me.AnySizeCheck = New System.Windows.Forms.CheckBox
        Me.MinFileSizeTxt = New System.Windows.Forms.TextBox
        Me.MaxLbl = New System.Windows.Forms.Label
        Me.MaxFileSizeTxt = New System.Windows.Forms.TextBox
        Me.MinLbl = New System.Windows.Forms.Label
        Me.CompareGroup = New System.Windows.Forms.GroupBox
        Me.HeaderPictureBox = New System.Windows.Forms.PictureBox
        Me.Mp3PictureBox = New System.Windows.Forms.PictureBox
        Me.SameCrDateChk = New System.Windows.Forms.CheckBox
        Me.SameAlbumMP3 = New System.Windows.Forms.CheckBox
        Me.SameName = New System.Windows.Forms.CheckBox
        Me.SameArtistMP3 = New System.Windows.Forms.CheckBox
        Me.SameTitleMP3 = New System.Windows.Forms.CheckBox
        Me.SameCRC = New System.Windows.Forms.CheckBox
        Me.SameDate = New System.Windows.Forms.CheckBox
        Me.SameSize = New System.Windows.Forms.CheckBox
        Me.FilterGroup = New System.Windows.Forms.GroupBox
        Me.ExcludeLabel = New System.Windows.Forms.Label
        Me.IncludeLabel = New System.Windows.Forms.Label
        Me.ExcludeFilter = New System.Windows.Forms.ComboBox
        Me.FFSelButton = New System.Windows.Forms.Button
        Me.FileFilter = New System.Windows.Forms.ComboBox
        Me.ResultsTabPage = New System.Windows.Forms.TabPage
        Me.AllGroupsSelectButton = New System.Windows.Forms.Button
        Me.ViewImageTagsButton = New System.Windows.Forms.Button
        Me.ViewGroupsButton = New System.Windows.Forms.Button
        Me.ViewMp3TagsButton = New System.Windows.Forms.Button
        Me.ViewLabel = New System.Windows.Forms.Label
        Me.ViewAllButton = New System.Windows.Forms.Button
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.ScanButton = New System.Windows.Forms.Button
        Me.FileListView = New System.Windows.Forms.ListView
        Me.ResultsHintLabel = New System.Windows.Forms.Label
        Me.ToolBar = New System.Windows.Forms.ToolStrip
        Me.AboutToolButton = New System.Windows.Forms.ToolStripButton
        Me.StartScanButton = New System.Windows.Forms.ToolStripButton
        Me.PreviewToolButton = New System.Windows.Forms.ToolStripButton
        Me.SelectionToolButton = New System.Windows.Forms.ToolStripButton
        Me.ActionToolButton = New System.Windows.Forms.ToolStripButton
        Me.OptionsToolButton = New System.Windows.Forms.ToolStripButton
        Me.ExitToolButton = New System.Windows.Forms.ToolStripButton
        Me.Separator10 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator11 = New System.Windows.Forms.ToolStripSeparator
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.ListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ContextRemoveItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextAddItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextBrowseItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ManualEnterItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.OpenFileItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MarkMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkAllByTypeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkAllFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkAllFolderTreeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkMasterFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkMasterFolderSubsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllByTypeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllFolderTreeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkMasterFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkMasterFolderSubsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkAllSelectedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllSelectedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleMarkItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertMarksItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator12 = New System.Windows.Forms.ToolStripSeparator
        Me.JumpPrevMarkedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JumpNextMarkedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectionDialogItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveSelectedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveMarkedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveMissingItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertiesItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BreakHardLinkItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.MainTabs.SuspendLayout()
        Me.SettingsTabPage.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FolderGroupBox.SuspendLayout()
        Me.FolderTreeGroup.SuspendLayout()
        Me.DateOptionsGroup.SuspendLayout()
        Me.SizeRangeGroup.SuspendLayout()
        Me.CompareGroup.SuspendLayout()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mp3PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterGroup.SuspendLayout()
        Me.ResultsTabPage.SuspendLayout()
        Me.ToolBar.SuspendLayout()
        Me.ListContextMenu.SuspendLayout()
        Me.TreeContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFileMenu, Me.mView, Me.menuOptionsMenu, Me.menuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1070, 24)
        Me.MainMenu1.TabIndex = 0
        '
        'menuFileMenu
        '
        Me.menuFileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mImport, Me.Separator9, Me.mExport, Me.mExportMarked, Me.FileMenuSeparator2, Me.mExit})
        Me.menuFileMenu.Name = "menuFileMenu"
        Me.menuFileMenu.Size = New System.Drawing.Size(35, 20)
        Me.menuFileMenu.Text = "&File"
        '
        'mImport
        '
        Me.mImport.Name = "mImport"
        Me.mImport.Size = New System.Drawing.Size(279, 22)
        Me.mImport.Text = "&Import Duplicate Results"
        '
        'Separator9
        '
        Me.Separator9.Name = "ToolStripSeparator1"
        Me.Separator9.Size = New System.Drawing.Size(276, 6)
        '
        'mExport
        '
        Me.mExport.Enabled = False
        Me.mExport.Image = CType(resources.GetObject("mExport.Image"), System.Drawing.Image)
        Me.mExport.Name = "mExport"
        Me.mExport.Size = New System.Drawing.Size(279, 22)
        Me.mExport.Text = "&Export Full Duplicate Results"
        '
        'mExportMarked
        '
        Me.mExportMarked.Enabled = False
        Me.mExportMarked.Name = "mExportMarked"
        Me.mExportMarked.Size = New System.Drawing.Size(279, 22)
        Me.mExportMarked.Text = "Export Duplicate Results Marked &To Delete"
        '
        'FileMenuSeparator2
        '
        Me.FileMenuSeparator2.Name = "div0"
        Me.FileMenuSeparator2.Size = New System.Drawing.Size(276, 6)
        '
        'mExit
        '
        Me.mExit.Image = CType(resources.GetObject("mExit.Image"), System.Drawing.Image)
        Me.mExit.Name = "mExit"
        Me.mExit.Size = New System.Drawing.Size(279, 22)
        Me.mExit.Text = "Exi&t Duplicate Cleaner"
        '
        'mView
        '
        Me.mView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mPreview, Me.ScanWindowItem, Me.ExitSeparator, Me.RemoveMissingMenuItem})
        Me.mView.Name = "mView"
        Me.mView.Size = New System.Drawing.Size(41, 20)
        Me.mView.Text = "&View"
        '
        'mPreview
        '
        Me.mPreview.Name = "mPreview"
        Me.mPreview.Size = New System.Drawing.Size(186, 22)
        Me.mPreview.Text = "&Preview allowed language"
        '
        'ScanWindowItem
        '
        Me.ScanWindowItem.Image = CType(resources.GetObject("mBrowseMarked.Image"), System.Drawing.Image)
        Me.ScanWindowItem.Name = "mBrowseMarked"
        Me.ScanWindowItem.Size = New System.Drawing.Size(186, 22)
        Me.ScanWindowItem.Text = "Browse Marked files"
        '
        'ExitSeparator
        '
        Me.ExitSeparator.Name = "ToolStripSeparator3"
        Me.ExitSeparator.Size = New System.Drawing.Size(183, 6)
        '
        'RemoveMissingMenuItem
        '
        Me.RemoveMissingMenuItem.Image = CType(resources.GetObject("mRefreshTree.Image"), System.Drawing.Image)
        Me.RemoveMissingMenuItem.Name = "mRefreshTree"
        Me.RemoveMissingMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.RemoveMissingMenuItem.Text = "Refresh Folder Tree"
        '
        'menuOptionsMenu
        '
        Me.menuOptionsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mScanSubChk, Me.mSysScan, Me.IgnoreReparseItem, Me.CountHardLinksItem, Me.mIgHardLink, Me.mIgZero, Me.FuzzyNamesItem, Me.ReadMp3TagsItem, Me.ReadImageTagsItem, Me.ScanMenuSeparator, Me.mWinSys, Me.mProgfiles, Me.mExeDll, Me.Separator8, Me.RemoveOrphansItem, Me.OptionsMenuSeparator, Me.mSelLang, Me.OptionsDialogItem})
        Me.menuOptionsMenu.Name = "menuOptionsMenu"
        Me.menuOptionsMenu.Size = New System.Drawing.Size(56, 20)
        Me.menuOptionsMenu.Text = "Option&s"
        '
        'mScanSubChk
        '
        Me.mScanSubChk.CheckOnClick = True
        Me.mScanSubChk.Name = "mScanSubChk"
        Me.mScanSubChk.Size = New System.Drawing.Size(347, 22)
        Me.mScanSubChk.Text = "Search &Sub-folders When Searching For Duplicates"
        '
        'mSysScan
        '
        Me.mSysScan.CheckOnClick = True
        Me.mSysScan.Name = "mSysScan"
        Me.mSysScan.Size = New System.Drawing.Size(347, 22)
        Me.mSysScan.Text = "Perform Checks On System Files"
        '
        'IgnoreReparseItem
        '
        Me.IgnoreReparseItem.CheckOnClick = True
        Me.IgnoreReparseItem.Name = "mCheckLinks"
        Me.IgnoreReparseItem.Size = New System.Drawing.Size(347, 22)
        Me.IgnoreReparseItem.Text = "Scan Shorcuts (Http links and Internet shortcuts)"
        '
        'CountHardLinksItem
        '
        Me.CountHardLinksItem.CheckOnClick = True
        Me.CountHardLinksItem.Name = "mScanHiddenFiles"
        Me.CountHardLinksItem.Size = New System.Drawing.Size(347, 22)
        Me.CountHardLinksItem.Text = "Scan Hidden Files"
        '
        'mIgHardLink
        '
        Me.mIgHardLink.CheckOnClick = True
        Me.mIgHardLink.Enabled = False
        Me.mIgHardLink.Name = "mIgHardLink"
        Me.mIgHardLink.Size = New System.Drawing.Size(347, 22)
        Me.mIgHardLink.Text = "Ignore Hard Links (Windows 2000, XP and 2003 only)"
        '
        'mIgZero
        '
        Me.mIgZero.CheckOnClick = True
        Me.mIgZero.Name = "mIgZero"
        Me.mIgZero.Size = New System.Drawing.Size(347, 22)
        Me.mIgZero.Text = "Ignore Zero Byte Files"
        '
        'FuzzyNamesItem
        '
        Me.FuzzyNamesItem.CheckOnClick = True
        Me.FuzzyNamesItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PhoneticNamesItem, Me.EditDistanceItem})
        Me.FuzzyNamesItem.Name = "mSizeIgnore"
        Me.FuzzyNamesItem.Size = New System.Drawing.Size(347, 22)
        Me.FuzzyNamesItem.Text = "Ignore Files By Size Limit"
        '
        'PhoneticNamesItem
        '
        Me.PhoneticNamesItem.Enabled = False
        Me.PhoneticNamesItem.Name = "mIgSizeLess"
        Me.PhoneticNamesItem.Size = New System.Drawing.Size(159, 22)
        Me.PhoneticNamesItem.Text = "Less ..."
        '
        'EditDistanceItem
        '
        Me.EditDistanceItem.Enabled = False
        Me.EditDistanceItem.Name = "mIgSizeGreat"
        Me.EditDistanceItem.Size = New System.Drawing.Size(159, 22)
        Me.EditDistanceItem.Text = "Greater ..."
        '
        'ReadMp3TagsItem
        '
        Me.ReadMp3TagsItem.CheckOnClick = True
        Me.ReadMp3TagsItem.Name = "mSetToZero"
        Me.ReadMp3TagsItem.Size = New System.Drawing.Size(347, 22)
        Me.ReadMp3TagsItem.Text = "Set Files Size To Zero After Delete"
        '
        'ReadImageTagsItem
        '
        Me.ReadImageTagsItem.CheckOnClick = True
        Me.ReadImageTagsItem.Name = "mLockFiles"
        Me.ReadImageTagsItem.Size = New System.Drawing.Size(347, 22)
        Me.ReadImageTagsItem.Text = "Lock Duplicate File Results List and Context Menu"
        '
        'ScanMenuSeparator
        '
        Me.ScanMenuSeparator.Name = "div2"
        Me.ScanMenuSeparator.Size = New System.Drawing.Size(344, 6)
        '
        'mWinSys
        '
        Me.mWinSys.CheckOnClick = True
        Me.mWinSys.Name = "mWinSys"
        Me.mWinSys.Size = New System.Drawing.Size(347, 22)
        Me.mWinSys.Text = "Ignore Windows System Directories"
        '
        'mProgfiles
        '
        Me.mProgfiles.CheckOnClick = True
        Me.mProgfiles.Name = "mProgfiles"
        Me.mProgfiles.Size = New System.Drawing.Size(347, 22)
        Me.mProgfiles.Text = "Ignore Program Files Directories"
        '
        'mExeDll
        '
        Me.mExeDll.CheckOnClick = True
        Me.mExeDll.Name = "mExeDll"
        Me.mExeDll.Size = New System.Drawing.Size(347, 22)
        Me.mExeDll.Text = "Mark system files in the results"
        '
        'Separator8
        '
        Me.Separator8.Name = "ToolStripSeparator4"
        Me.Separator8.Size = New System.Drawing.Size(344, 6)
        '
        'RemoveOrphansItem
        '
        Me.RemoveOrphansItem.CheckOnClick = True
        Me.RemoveOrphansItem.Name = "mAutoRefresh"
        Me.RemoveOrphansItem.Size = New System.Drawing.Size(347, 22)
        Me.RemoveOrphansItem.Text = "Response of winows file operation"
        '
        'OptionsMenuSeparator
        '
        Me.OptionsMenuSeparator.Name = "div1"
        Me.OptionsMenuSeparator.Size = New System.Drawing.Size(344, 6)
        '
        'mSelLang
        '
        Me.mSelLang.Image = CType(resources.GetObject("mSelLang.Image"), System.Drawing.Image)
        Me.mSelLang.Name = "mSelLang"
        Me.mSelLang.Size = New System.Drawing.Size(347, 22)
        Me.mSelLang.Text = "Select Program Language"
        '
        'OptionsDialogItem
        '
        Me.OptionsDialogItem.Name = "mSaveConfig"
        Me.OptionsDialogItem.Size = New System.Drawing.Size(347, 22)
        Me.OptionsDialogItem.Text = "Save Configuration On Exit"
        '
        'menuHelp
        '
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mInstruct, Me.mVisitWeb, Me.mUpdates, Me.HelpMenuSeparator2, Me.mAbout})
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(40, 20)
        Me.menuHelp.Text = "Help"
        '
        'mInstruct
        '
        Me.mInstruct.Image = CType(resources.GetObject("mInstruct.Image"), System.Drawing.Image)
        Me.mInstruct.Name = "mInstruct"
        Me.mInstruct.Size = New System.Drawing.Size(174, 22)
        Me.mInstruct.Text = "View Instructions"
        '
        'mVisitWeb
        '
        Me.mVisitWeb.Image = CType(resources.GetObject("mVisitWeb.Image"), System.Drawing.Image)
        Me.mVisitWeb.Name = "mVisitWeb"
        Me.mVisitWeb.Size = New System.Drawing.Size(174, 22)
        Me.mVisitWeb.Text = "Visit Online Web Site"
        '
        'mUpdates
        '
        Me.mUpdates.Image = CType(resources.GetObject("mUpdates.Image"), System.Drawing.Image)
        Me.mUpdates.Name = "mUpdates"
        Me.mUpdates.Size = New System.Drawing.Size(174, 22)
        Me.mUpdates.Text = "Check For Program Update"
        '
        'HelpMenuSeparator2
        '
        Me.HelpMenuSeparator2.Name = "div3"
        Me.HelpMenuSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        'mAbout
        '
        Me.mAbout.Name = "mAbout"
        Me.mAbout.Size = New System.Drawing.Size(174, 22)
        Me.mAbout.Text = "&About Duplicate Cleaner..."
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar, Me.StatusLabel, Me.StatusTextLabel, Me.StatusCountLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 644)
        Me.StatusBar.Name = "LOWER_STATUS"
        Me.StatusBar.Size = New System.Drawing.Size(1070, 22)
        Me.StatusBar.TabIndex = 57
        Me.StatusBar.Text = "LOWER_STATUS"
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "Status_Progbar1"
        Me.ProgressBar.Size = New System.Drawing.Size(200, 16)
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "Status_Label1"
        Me.StatusLabel.Size = New System.Drawing.Size(11, 17)
        Me.StatusLabel.Text = "1"
        '
        'StatusTextLabel
        '
        Me.StatusTextLabel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusTextLabel.Name = "Status_Label2"
        Me.StatusTextLabel.Size = New System.Drawing.Size(77, 17)
        Me.StatusTextLabel.Text = "Status_Label2"
        '
        'StatusCountLabel
        '
        Me.StatusCountLabel.ForeColor = System.Drawing.Color.Brown
        Me.StatusCountLabel.Name = "Status_Label3"
        Me.StatusCountLabel.Size = New System.Drawing.Size(86, 17)
        Me.StatusCountLabel.Text = "Status_Label3"
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.SettingsTabPage)
        Me.MainTabs.Controls.Add(Me.ResultsTabPage)
        Me.MainTabs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTabs.Location = New System.Drawing.Point(12, 65)
        Me.MainTabs.Name = "TabControl1"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(1022, 552)
        Me.MainTabs.TabIndex = 0
        '
        'SettingsTabPage
        '
        Me.SettingsTabPage.Controls.Add(Me.VersionLabel)
        Me.SettingsTabPage.Controls.Add(Me.Label2)
        Me.SettingsTabPage.Controls.Add(Me.LogoPictureBox)
        Me.SettingsTabPage.Controls.Add(Me.FolderGroupBox)
        Me.SettingsTabPage.Controls.Add(Me.FolderTreeGroup)
        Me.SettingsTabPage.Controls.Add(Me.DateOptionsGroup)
        Me.SettingsTabPage.Controls.Add(Me.SizeRangeGroup)
        Me.SettingsTabPage.Controls.Add(Me.CompareGroup)
        Me.SettingsTabPage.Controls.Add(Me.FilterGroup)
        Me.SettingsTabPage.Location = New System.Drawing.Point(4, 25)
        Me.SettingsTabPage.Name = "tabStartScan"
        Me.SettingsTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.SettingsTabPage.Size = New System.Drawing.Size(1014, 523)
        Me.SettingsTabPage.TabIndex = 4
        Me.SettingsTabPage.Text = "Start"
        Me.SettingsTabPage.UseVisualStyleBackColor = True
        '
        'VersionLabel
        '
        Me.VersionLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.DarkGray
        Me.VersionLabel.Location = New System.Drawing.Point(11, 191)
        Me.VersionLabel.Name = "lblHelp2"
        Me.VersionLabel.Size = New System.Drawing.Size(117, 18)
        Me.VersionLabel.TabIndex = 7
        Me.VersionLabel.Text = "Duplicate Cleaner"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(10, 119)
        Me.Label2.Name = "Label3"
        Me.Label2.Size = New System.Drawing.Size(122, 67)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Duplicate Cleaner"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(15, 7)
        Me.LogoPictureBox.Name = "PictureBox2"
        Me.LogoPictureBox.Size = New System.Drawing.Size(112, 113)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LogoPictureBox.TabIndex = 54
        Me.LogoPictureBox.TabStop = False
        '
        'FolderGroupBox
        '
        Me.FolderGroupBox.Controls.Add(Me.EnterManualButton)
        Me.FolderGroupBox.Controls.Add(Me.RefreshFolderTreeButton)
        Me.FolderGroupBox.Controls.Add(Me.SelFolderBtn)
        Me.FolderGroupBox.Controls.Add(Me.RemoveBtn)
        Me.FolderGroupBox.Controls.Add(Me.AddBtn)
        Me.FolderGroupBox.Controls.Add(Me.PathListView)
        Me.FolderGroupBox.Location = New System.Drawing.Point(436, 244)
        Me.FolderGroupBox.Name = "FolderPathGrpBox"
        Me.FolderGroupBox.Size = New System.Drawing.Size(445, 237)
        Me.FolderGroupBox.TabIndex = 5
        Me.FolderGroupBox.TabStop = False
        Me.FolderGroupBox.Text = "Sot Paths"
        '
        'EnterManualButton
        '
        Me.EnterManualButton.Image = CType(resources.GetObject("ExcludeBtn.Image"), System.Drawing.Image)
        Me.EnterManualButton.Location = New System.Drawing.Point(6, 135)
        Me.EnterManualButton.Name = "ExcludeBtn"
        Me.EnterManualButton.Size = New System.Drawing.Size(25, 25)
        Me.EnterManualButton.TabIndex = 3
        Me.EnterManualButton.UseVisualStyleBackColor = True
        '
        'RefreshFolderTreeButton
        '
        Me.RefreshFolderTreeButton.Location = New System.Drawing.Point(6, 166)
        Me.RefreshFolderTreeButton.Name = "RemoveBtn"
        Me.RefreshFolderTreeButton.Size = New System.Drawing.Size(25, 25)
        Me.RefreshFolderTreeButton.TabIndex = 4
        Me.RefreshFolderTreeButton.UseVisualStyleBackColor = True
        '
        'SelFolderBtn
        '
        Me.SelFolderBtn.BackColor = System.Drawing.Color.Transparent
        Me.SelFolderBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelFolderBtn.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelFolderBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelFolderBtn.Image = CType(resources.GetObject("SelFolderBtn.Image"), System.Drawing.Image)
        Me.SelFolderBtn.Location = New System.Drawing.Point(6, 42)
        Me.SelFolderBtn.Name = "SelFolderBtn"
        Me.SelFolderBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelFolderBtn.Size = New System.Drawing.Size(25, 25)
        Me.SelFolderBtn.TabIndex = 0
        Me.SelFolderBtn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SelFolderBtn.UseVisualStyleBackColor = False
        '
        'RemoveBtn
        '
        Me.RemoveBtn.BackColor = System.Drawing.Color.Transparent
        Me.RemoveBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.RemoveBtn.Enabled = False
        Me.RemoveBtn.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RemoveBtn.Image = CType(resources.GetObject("RemoveBtn1.Image"), System.Drawing.Image)
        Me.RemoveBtn.Location = New System.Drawing.Point(6, 104)
        Me.RemoveBtn.Name = "RemoveBtn1"
        Me.RemoveBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemoveBtn.Size = New System.Drawing.Size(25, 25)
        Me.RemoveBtn.TabIndex = 2
        Me.RemoveBtn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RemoveBtn.UseVisualStyleBackColor = False
        '
        'AddBtn
        '
        Me.AddBtn.BackColor = System.Drawing.Color.Transparent
        Me.AddBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddBtn.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddBtn.Image = CType(resources.GetObject("AddBtn.Image"), System.Drawing.Image)
        Me.AddBtn.Location = New System.Drawing.Point(6, 73)
        Me.AddBtn.Name = "AddBtn"
        Me.AddBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AddBtn.Size = New System.Drawing.Size(25, 25)
        Me.AddBtn.TabIndex = 1
        Me.AddBtn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AddBtn.UseVisualStyleBackColor = False
        '
        'PathListView
        '
        Me.PathListView.AllowDrop = True
        Me.PathListView.BackColor = System.Drawing.SystemColors.Window
        Me.PathListView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathListView.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PathListView.FullRowSelect = True
        Me.PathListView.HideSelection = False
        Me.PathListView.Location = New System.Drawing.Point(37, 32)
        Me.PathListView.ContextMenuStrip = Me.ListContextMenu
        Me.PathListView.Name = "PathListView"
        Me.PathListView.Size = New System.Drawing.Size(389, 185)
        Me.PathListView.SmallImageList = Me.ThumbnailImages
        Me.PathListView.TabIndex = 5
        Me.PathListView.UseCompatibleStateImageBehavior = False
        Me.PathListView.View = System.Windows.Forms.View.Details
        '
        'ThumbnailImages
        '
        Me.ThumbnailImages.ImageStream = CType(resources.GetObject("M_ImageSet.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ThumbnailImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ThumbnailImages.Images.SetKeyName(0, "drive64.bmp")
        Me.ThumbnailImages.Images.SetKeyName(1, "Folder64.bmp")
        Me.ThumbnailImages.Images.SetKeyName(2, "CdDvd.bmp")
        Me.ThumbnailImages.Images.SetKeyName(3, "star.bmp")
        Me.ThumbnailImages.Images.SetKeyName(4, "Book.bmp")
        Me.ThumbnailImages.Images.SetKeyName(5, "FileFind6464.bmp")
        Me.ThumbnailImages.Images.SetKeyName(6, "Book.bmp")
        Me.ThumbnailImages.Images.SetKeyName(7, "Music.bmp")
        Me.ThumbnailImages.Images.SetKeyName(8, "book 1.bmp")
        Me.ThumbnailImages.Images.SetKeyName(9, "Book and Bookmark.bmp")
        Me.ThumbnailImages.Images.SetKeyName(10, "catalog.bmp")
        Me.ThumbnailImages.Images.SetKeyName(11, "conversation.bmp")
        Me.ThumbnailImages.Images.SetKeyName(12, "Prohibition 1.bmp")
        '
        'FolderTreeGroup
        '
        Me.FolderTreeGroup.Controls.Add(Me.FolderTree)
        Me.FolderTreeGroup.Location = New System.Drawing.Point(8, 244)
        Me.FolderTreeGroup.Name = "TreeViewFolderPreview"
        Me.FolderTreeGroup.Size = New System.Drawing.Size(403, 237)
        Me.FolderTreeGroup.TabIndex = 4
        Me.FolderTreeGroup.TabStop = False
        Me.FolderTreeGroup.Text = "Target Folders"
        '
        'FolderTree
        '
        Me.FolderTree.AllowDrop = True
        Me.FolderTree.ImageIndex = 0
        Me.FolderTree.ImageList = Me.ThumbnailImages
        Me.FolderTree.Location = New System.Drawing.Point(15, 32)
        Me.FolderTree.MinimumSize = New System.Drawing.Size(4, 4)
        Me.FolderTree.Name = "folderTree"
        Me.FolderTree.SelectedImageIndex = 0
        Me.FolderTree.Size = New System.Drawing.Size(371, 185)
        Me.FolderTree.TabIndex = 0
        '
        'DateOptionsGroup
        '
        Me.DateOptionsGroup.Controls.Add(Me.CreationDateRadio)
        Me.DateOptionsGroup.Controls.Add(Me.LastWriteDateRadio)
        Me.DateOptionsGroup.Controls.Add(Me.AnyDateRadio)
        Me.DateOptionsGroup.Controls.Add(Me.MinDatePicker)
        Me.DateOptionsGroup.Controls.Add(Me.MaxDatePicker)
        Me.DateOptionsGroup.Controls.Add(Me.MaxDateLbl)
        Me.DateOptionsGroup.Controls.Add(Me.MinDateLbl)
        Me.DateOptionsGroup.Location = New System.Drawing.Point(570, 122)
        Me.DateOptionsGroup.Name = "grpBxDeleteOlderThan"
        Me.DateOptionsGroup.Size = New System.Drawing.Size(283, 103)
        Me.DateOptionsGroup.TabIndex = 3
        Me.DateOptionsGroup.TabStop = False
        Me.DateOptionsGroup.Text = "Date range to search"
        '
        'CreationDateRadio
        '
        Me.CreationDateRadio.AutoSize = True
        Me.CreationDateRadio.Location = New System.Drawing.Point(10, 69)
        Me.CreationDateRadio.Name = "rdoBtnCrDate"
        Me.CreationDateRadio.Size = New System.Drawing.Size(78, 20)
        Me.CreationDateRadio.TabIndex = 2
        Me.CreationDateRadio.TabStop = True
        Me.CreationDateRadio.Text = "CreateDate"
        Me.CreationDateRadio.UseVisualStyleBackColor = True
        '
        'LastWriteDateRadio
        '
        Me.LastWriteDateRadio.AutoSize = True
        Me.LastWriteDateRadio.Location = New System.Drawing.Point(10, 45)
        Me.LastWriteDateRadio.Name = "rdoBtnLastAccDate"
        Me.LastWriteDateRadio.Size = New System.Drawing.Size(74, 20)
        Me.LastWriteDateRadio.TabIndex = 1
        Me.LastWriteDateRadio.TabStop = True
        Me.LastWriteDateRadio.Text = "AccDate"
        Me.LastWriteDateRadio.UseVisualStyleBackColor = True
        '
        'AnyDateRadio
        '
        Me.AnyDateRadio.AutoSize = True
        Me.AnyDateRadio.Location = New System.Drawing.Point(10, 21)
        Me.AnyDateRadio.Name = "rdoBtnModifyDate"
        Me.AnyDateRadio.Size = New System.Drawing.Size(81, 20)
        Me.AnyDateRadio.TabIndex = 0
        Me.AnyDateRadio.TabStop = True
        Me.AnyDateRadio.Text = "ModifyDate"
        Me.AnyDateRadio.UseVisualStyleBackColor = True
        '
        'MinDatePicker
        '
        Me.MinDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.MinDatePicker.Location = New System.Drawing.Point(185, 55)
        Me.MinDatePicker.Name = "dtpSearchTo"
        Me.MinDatePicker.Size = New System.Drawing.Size(92, 22)
        Me.MinDatePicker.TabIndex = 6
        '
        'MaxDatePicker
        '
        Me.MaxDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.MaxDatePicker.Location = New System.Drawing.Point(185, 29)
        Me.MaxDatePicker.Name = "dtpSearchFrom"
        Me.MaxDatePicker.Size = New System.Drawing.Size(92, 22)
        Me.MaxDatePicker.TabIndex = 5
        '
        'MaxDateLbl
        '
        Me.MaxDateLbl.BackColor = System.Drawing.Color.Transparent
        Me.MaxDateLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaxDateLbl.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxDateLbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MaxDateLbl.Location = New System.Drawing.Point(104, 60)
        Me.MaxDateLbl.Name = "MaxDateLbl"
        Me.MaxDateLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxDateLbl.Size = New System.Drawing.Size(79, 14)
        Me.MaxDateLbl.TabIndex = 4
        Me.MaxDateLbl.Text = "Ceate Date:"
        Me.MaxDateLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MinDateLbl
        '
        Me.MinDateLbl.BackColor = System.Drawing.Color.Transparent
        Me.MinDateLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinDateLbl.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinDateLbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MinDateLbl.Location = New System.Drawing.Point(101, 33)
        Me.MinDateLbl.Name = "MinDateLbl"
        Me.MinDateLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinDateLbl.Size = New System.Drawing.Size(82, 17)
        Me.MinDateLbl.TabIndex = 3
        Me.MinDateLbl.Text = "Modified Date:"
        Me.MinDateLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SizeRangeGroup
        '
        Me.SizeRangeGroup.Controls.Add(Me.AnySizeCheck)
        Me.SizeRangeGroup.Controls.Add(Me.MinFileSizeTxt)
        Me.SizeRangeGroup.Controls.Add(Me.MaxLbl)
        Me.SizeRangeGroup.Controls.Add(Me.MaxFileSizeTxt)
        Me.SizeRangeGroup.Controls.Add(Me.MinLbl)
        Me.SizeRangeGroup.Location = New System.Drawing.Point(570, 6)
        Me.SizeRangeGroup.Name = "dateRangeGroupbox"
        Me.SizeRangeGroup.Size = New System.Drawing.Size(283, 100)
        Me.SizeRangeGroup.TabIndex = 2
        Me.SizeRangeGroup.TabStop = False
        Me.SizeRangeGroup.Text = "Files Size to search"
        '
        'AnySizeCheck
        '
        Me.AnySizeCheck.AutoSize = True
        Me.AnySizeCheck.Location = New System.Drawing.Point(9, 19)
        Me.AnySizeCheck.Name = "ckbEnableSizeRangeLimit"
        Me.AnySizeCheck.Size = New System.Drawing.Size(79, 20)
        Me.AnySizeCheck.TabIndex = 0
        Me.AnySizeCheck.Text = "Limit size"
        Me.AnySizeCheck.UseVisualStyleBackColor = True
        '
        'MinFileSizeTxt
        '
        Me.MinFileSizeTxt.AcceptsReturn = True
        Me.MinFileSizeTxt.BackColor = System.Drawing.SystemColors.Window
        Me.MinFileSizeTxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MinFileSizeTxt.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinFileSizeTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MinFileSizeTxt.Location = New System.Drawing.Point(31, 45)
        Me.MinFileSizeTxt.MaxLength = 30
        Me.MinFileSizeTxt.Name = "MinFileSizeTxt"
        Me.MinFileSizeTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinFileSizeTxt.Size = New System.Drawing.Size(57, 20)
        Me.MinFileSizeTxt.TabIndex = 1
        Me.MinFileSizeTxt.Text = "0"
        '
        'MaxLbl
        '
        Me.MaxLbl.AutoSize = True
        Me.MaxLbl.BackColor = System.Drawing.Color.Transparent
        Me.MaxLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaxLbl.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxLbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MaxLbl.Location = New System.Drawing.Point(94, 70)
        Me.MaxLbl.Name = "MaxLbl"
        Me.MaxLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxLbl.Size = New System.Drawing.Size(116, 14)
        Me.MaxLbl.TabIndex = 4
        Me.MaxLbl.Text = "MAX File Size (KB):"
        Me.MaxLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MaxFileSizeTxt
        '
        Me.MaxFileSizeTxt.AcceptsReturn = True
        Me.MaxFileSizeTxt.BackColor = System.Drawing.SystemColors.Window
        Me.MaxFileSizeTxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaxFileSizeTxt.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxFileSizeTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MaxFileSizeTxt.Location = New System.Drawing.Point(31, 68)
        Me.MaxFileSizeTxt.MaxLength = 30
        Me.MaxFileSizeTxt.Name = "MaxFileSizeTxt"
        Me.MaxFileSizeTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxFileSizeTxt.Size = New System.Drawing.Size(57, 20)
        Me.MaxFileSizeTxt.TabIndex = 2
        Me.MaxFileSizeTxt.Text = "0"
        '
        'MinLbl
        '
        Me.MinLbl.AutoSize = True
        Me.MinLbl.BackColor = System.Drawing.Color.Transparent
        Me.MinLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinLbl.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinLbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MinLbl.Location = New System.Drawing.Point(94, 48)
        Me.MinLbl.Name = "MinLbl"
        Me.MinLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinLbl.Size = New System.Drawing.Size(115, 14)
        Me.MinLbl.TabIndex = 3
        Me.MinLbl.Text = "MIN File Size (KB):"
        Me.MinLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompareGroup
        '
        Me.CompareGroup.Controls.Add(Me.HeaderPictureBox)
        Me.CompareGroup.Controls.Add(Me.Mp3PictureBox)
        Me.CompareGroup.Controls.Add(Me.SameCrDateChk)
        Me.CompareGroup.Controls.Add(Me.SameAlbumMP3)
        Me.CompareGroup.Controls.Add(Me.SameName)
        Me.CompareGroup.Controls.Add(Me.SameArtistMP3)
        Me.CompareGroup.Controls.Add(Me.SameTitleMP3)
        Me.CompareGroup.Controls.Add(Me.SameCRC)
        Me.CompareGroup.Controls.Add(Me.SameDate)
        Me.CompareGroup.Controls.Add(Me.SameSize)
        Me.CompareGroup.Location = New System.Drawing.Point(147, 100)
        Me.CompareGroup.Name = "GroupBox12"
        Me.CompareGroup.Size = New System.Drawing.Size(403, 125)
        Me.CompareGroup.TabIndex = 1
        Me.CompareGroup.TabStop = False
        Me.CompareGroup.Text = "Files considered 'Same' if ALL the following options are matched"
        '
        'HeaderPictureBox
        '
        Me.HeaderPictureBox.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.HeaderPictureBox.Location = New System.Drawing.Point(6, 20)
        Me.HeaderPictureBox.Name = "PictureBox4"
        Me.HeaderPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.HeaderPictureBox.TabIndex = 21
        Me.HeaderPictureBox.TabStop = False
        '
        'Mp3PictureBox
        '
        Me.Mp3PictureBox.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.Mp3PictureBox.Location = New System.Drawing.Point(209, 22)
        Me.Mp3PictureBox.Name = "PictureBox3"
        Me.Mp3PictureBox.Size = New System.Drawing.Size(16, 16)
        Me.Mp3PictureBox.TabIndex = 20
        Me.Mp3PictureBox.TabStop = False
        '
        'SameCrDateChk
        '
        Me.SameCrDateChk.AutoSize = True
        Me.SameCrDateChk.BackColor = System.Drawing.Color.Transparent
        Me.SameCrDateChk.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameCrDateChk.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameCrDateChk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameCrDateChk.Location = New System.Drawing.Point(26, 78)
        Me.SameCrDateChk.Name = "SameCrDateChk"
        Me.SameCrDateChk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameCrDateChk.Size = New System.Drawing.Size(119, 18)
        Me.SameCrDateChk.TabIndex = 3
        Me.SameCrDateChk.Text = "Same Create Date"
        Me.SameCrDateChk.UseVisualStyleBackColor = False
        '
        'SameAlbumMP3
        '
        Me.SameAlbumMP3.AutoSize = True
        Me.SameAlbumMP3.BackColor = System.Drawing.Color.Transparent
        Me.SameAlbumMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameAlbumMP3.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameAlbumMP3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameAlbumMP3.Location = New System.Drawing.Point(231, 60)
        Me.SameAlbumMP3.Name = "SameAlbumMP3"
        Me.SameAlbumMP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameAlbumMP3.Size = New System.Drawing.Size(86, 18)
        Me.SameAlbumMP3.TabIndex = 7
        Me.SameAlbumMP3.Text = "Same Album"
        Me.SameAlbumMP3.UseVisualStyleBackColor = False
        '
        'SameName
        '
        Me.SameName.AutoSize = True
        Me.SameName.BackColor = System.Drawing.Color.Transparent
        Me.SameName.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameName.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameName.Location = New System.Drawing.Point(26, 40)
        Me.SameName.Name = "SameName"
        Me.SameName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameName.Size = New System.Drawing.Size(102, 18)
        Me.SameName.TabIndex = 1
        Me.SameName.Text = "Same File Name"
        Me.SameName.UseVisualStyleBackColor = False
        '
        'SameArtistMP3
        '
        Me.SameArtistMP3.AutoSize = True
        Me.SameArtistMP3.BackColor = System.Drawing.Color.Transparent
        Me.SameArtistMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameArtistMP3.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameArtistMP3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameArtistMP3.Location = New System.Drawing.Point(231, 20)
        Me.SameArtistMP3.Name = "SameArtistMP3"
        Me.SameArtistMP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameArtistMP3.Size = New System.Drawing.Size(82, 18)
        Me.SameArtistMP3.TabIndex = 5
        Me.SameArtistMP3.Text = "Same Artist"
        Me.SameArtistMP3.UseVisualStyleBackColor = False
        '
        'SameTitleMP3
        '
        Me.SameTitleMP3.AutoSize = True
        Me.SameTitleMP3.BackColor = System.Drawing.Color.Transparent
        Me.SameTitleMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameTitleMP3.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameTitleMP3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameTitleMP3.Location = New System.Drawing.Point(231, 40)
        Me.SameTitleMP3.Name = "SameTitleMP3"
        Me.SameTitleMP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameTitleMP3.Size = New System.Drawing.Size(75, 18)
        Me.SameTitleMP3.TabIndex = 6
        Me.SameTitleMP3.Text = "Same Title"
        Me.SameTitleMP3.UseVisualStyleBackColor = False
        '
        'SameCRC
        '
        Me.SameCRC.AutoSize = True
        Me.SameCRC.BackColor = System.Drawing.Color.Transparent
        Me.SameCRC.Checked = True
        Me.SameCRC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SameCRC.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameCRC.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameCRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameCRC.Location = New System.Drawing.Point(26, 20)
        Me.SameCRC.Name = "SameCRC"
        Me.SameCRC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameCRC.Size = New System.Drawing.Size(93, 18)
        Me.SameCRC.TabIndex = 0
        Me.SameCRC.Text = "Bit by Bit Same"
        Me.SameCRC.UseVisualStyleBackColor = False
        '
        'SameDate
        '
        Me.SameDate.AutoSize = True
        Me.SameDate.BackColor = System.Drawing.Color.Transparent
        Me.SameDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameDate.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameDate.Location = New System.Drawing.Point(26, 97)
        Me.SameDate.Name = "SameDate"
        Me.SameDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameDate.Size = New System.Drawing.Size(121, 18)
        Me.SameDate.TabIndex = 4
        Me.SameDate.Text = "Same Modified Date"
        Me.SameDate.UseVisualStyleBackColor = False
        '
        'SameSize
        '
        Me.SameSize.AutoSize = True
        Me.SameSize.BackColor = System.Drawing.Color.Transparent
        Me.SameSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameSize.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SameSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameSize.Location = New System.Drawing.Point(26, 59)
        Me.SameSize.Name = "SameSize"
        Me.SameSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameSize.Size = New System.Drawing.Size(96, 18)
        Me.SameSize.TabIndex = 2
        Me.SameSize.Text = "Same File Size"
        Me.SameSize.UseVisualStyleBackColor = False
        '
        'FilterGroup
        '
        Me.FilterGroup.Controls.Add(Me.ExcludeLabel)
        Me.FilterGroup.Controls.Add(Me.IncludeLabel)
        Me.FilterGroup.Controls.Add(Me.ExcludeFilter)
        Me.FilterGroup.Controls.Add(Me.FFSelButton)
        Me.FilterGroup.Controls.Add(Me.FileFilter)
        Me.FilterGroup.Location = New System.Drawing.Point(147, 6)
        Me.FilterGroup.Name = "GroupBox11"
        Me.FilterGroup.Size = New System.Drawing.Size(403, 88)
        Me.FilterGroup.TabIndex = 0
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = "File Filters"
        '
        'ExcludeLabel
        '
        Me.ExcludeLabel.AutoSize = True
        Me.ExcludeLabel.Location = New System.Drawing.Point(12, 50)
        Me.ExcludeLabel.Name = "Label2"
        Me.ExcludeLabel.Size = New System.Drawing.Size(59, 16)
        Me.ExcludeLabel.TabIndex = 1
        Me.ExcludeLabel.Text = "Exclude:"
        '
        'IncludeLabel
        '
        Me.IncludeLabel.AutoSize = True
        Me.IncludeLabel.Location = New System.Drawing.Point(15, 23)
        Me.IncludeLabel.Name = "Label1"
        Me.IncludeLabel.Size = New System.Drawing.Size(54, 16)
        Me.IncludeLabel.TabIndex = 0
        Me.IncludeLabel.Text = "Include:"
        '
        'ExcludeFilter
        '
        Me.ExcludeFilter.BackColor = System.Drawing.SystemColors.Window
        Me.ExcludeFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExcludeFilter.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExcludeFilter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ExcludeFilter.Location = New System.Drawing.Point(81, 45)
        Me.ExcludeFilter.MaxLength = 1000
        Me.ExcludeFilter.Name = "ExcludeFilter"
        Me.ExcludeFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExcludeFilter.Size = New System.Drawing.Size(247, 22)
        Me.ExcludeFilter.TabIndex = 3
        '
        'FFSelButton
        '
        Me.FFSelButton.BackColor = System.Drawing.Color.Transparent
        Me.FFSelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FFSelButton.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FFSelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FFSelButton.Location = New System.Drawing.Point(334, 18)
        Me.FFSelButton.Name = "FFSelButton"
        Me.FFSelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FFSelButton.Size = New System.Drawing.Size(52, 21)
        Me.FFSelButton.TabIndex = 4
        Me.FFSelButton.Text = "FFSel"
        Me.FFSelButton.UseVisualStyleBackColor = False
        '
        'FileFilter
        '
        Me.FileFilter.BackColor = System.Drawing.SystemColors.Window
        Me.FileFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.FileFilter.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileFilter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileFilter.Location = New System.Drawing.Point(81, 17)
        Me.FileFilter.MaxLength = 1000
        Me.FileFilter.Name = "FileFilter"
        Me.FileFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileFilter.Size = New System.Drawing.Size(247, 22)
        Me.FileFilter.TabIndex = 2
        Me.FileFilter.Text = "*.*"
        '
        'ResultsTabPage
        '
        Me.ResultsTabPage.Controls.Add(Me.AllGroupsSelectButton)
        Me.ResultsTabPage.Controls.Add(Me.ViewImageTagsButton)
        Me.ResultsTabPage.Controls.Add(Me.ViewGroupsButton)
        Me.ResultsTabPage.Controls.Add(Me.ViewMp3TagsButton)
        Me.ResultsTabPage.Controls.Add(Me.ViewLabel)
        Me.ResultsTabPage.Controls.Add(Me.ViewAllButton)
        Me.ResultsTabPage.Controls.Add(Me.InfoLabel)
        Me.ResultsTabPage.Controls.Add(Me.ScanButton)
        Me.ResultsTabPage.Controls.Add(Me.FileListView)
        Me.ResultsTabPage.Controls.Add(Me.ResultsHintLabel)
        Me.ResultsTabPage.Location = New System.Drawing.Point(4, 25)
        Me.ResultsTabPage.Name = "tabExpResults"
        Me.ResultsTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ResultsTabPage.Size = New System.Drawing.Size(1014, 523)
        Me.ResultsTabPage.TabIndex = 1
        Me.ResultsTabPage.Text = "Explore Results"
        Me.ResultsTabPage.UseVisualStyleBackColor = True
        '
        'AllGroupsSelectButton
        '
        Me.AllGroupsSelectButton.Enabled = False
        Me.AllGroupsSelectButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllGroupsSelectButton.Image = CType(resources.GetObject("btnRestoreFiles.Image"), System.Drawing.Image)
        Me.AllGroupsSelectButton.Location = New System.Drawing.Point(664, 6)
        Me.AllGroupsSelectButton.Name = "btnRestoreFiles"
        Me.AllGroupsSelectButton.Size = New System.Drawing.Size(184, 28)
        Me.AllGroupsSelectButton.TabIndex = 8
        Me.AllGroupsSelectButton.Text = "Restore Last Deleted Files"
        Me.AllGroupsSelectButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AllGroupsSelectButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AllGroupsSelectButton.UseVisualStyleBackColor = True
        '
        'ViewImageTagsButton
        '
        Me.ViewImageTagsButton.BackColor = System.Drawing.Color.Transparent
        Me.ViewImageTagsButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewImageTagsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewImageTagsButton.Location = New System.Drawing.Point(557, 6)
        Me.ViewImageTagsButton.Name = "toolControlDelFile"
        Me.ViewImageTagsButton.Size = New System.Drawing.Size(83, 28)
        Me.ViewImageTagsButton.TabIndex = 7
        Me.ViewImageTagsButton.Text = "Delete File"
        Me.ViewImageTagsButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewImageTagsButton.UseVisualStyleBackColor = False
        '
        'ViewGroupsButton
        '
        Me.ViewGroupsButton.BackColor = System.Drawing.Color.Transparent
        Me.ViewGroupsButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewGroupsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewGroupsButton.Location = New System.Drawing.Point(379, 6)
        Me.ViewGroupsButton.Name = "hideMarkedDelBtn"
        Me.ViewGroupsButton.Size = New System.Drawing.Size(83, 28)
        Me.ViewGroupsButton.TabIndex = 6
        Me.ViewGroupsButton.Text = "Show Hide"
        Me.ViewGroupsButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewGroupsButton.UseVisualStyleBackColor = False
        '
        'ViewMp3TagsButton
        '
        Me.ViewMp3TagsButton.BackColor = System.Drawing.Color.Transparent
        Me.ViewMp3TagsButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewMp3TagsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewMp3TagsButton.Location = New System.Drawing.Point(468, 6)
        Me.ViewMp3TagsButton.Name = "AutoMarkBtn"
        Me.ViewMp3TagsButton.Size = New System.Drawing.Size(83, 28)
        Me.ViewMp3TagsButton.TabIndex = 5
        Me.ViewMp3TagsButton.Text = "Auto Mark"
        Me.ViewMp3TagsButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewMp3TagsButton.UseVisualStyleBackColor = False
        '
        'ViewLabel
        '
        Me.ViewLabel.AutoSize = True
        Me.ViewLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewLabel.ForeColor = System.Drawing.Color.Black
        Me.ViewLabel.Location = New System.Drawing.Point(184, 12)
        Me.ViewLabel.Name = "MarkedSize"
        Me.ViewLabel.Size = New System.Drawing.Size(100, 16)
        Me.ViewLabel.TabIndex = 4
        Me.ViewLabel.Text = "Marked Size:  0 kb"
        '
        'ViewAllButton
        '
        Me.ViewAllButton.BackColor = System.Drawing.Color.Transparent
        Me.ViewAllButton.Enabled = False
        Me.ViewAllButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewAllButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewAllButton.Location = New System.Drawing.Point(290, 6)
        Me.ViewAllButton.Name = "btnMarkExt"
        Me.ViewAllButton.Size = New System.Drawing.Size(83, 28)
        Me.ViewAllButton.TabIndex = 3
        Me.ViewAllButton.Text = "Select Files"
        Me.ViewAllButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewAllButton.UseVisualStyleBackColor = False
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.Blue
        Me.InfoLabel.Location = New System.Drawing.Point(17, 52)
        Me.InfoLabel.Name = "MarkedFilesLbl"
        Me.InfoLabel.Size = New System.Drawing.Size(165, 20)
        Me.InfoLabel.TabIndex = 2
        Me.InfoLabel.Text = "Marked Files (0 files)"
        '
        'ScanButton
        '
        Me.ScanButton.Enabled = False
        Me.ScanButton.Image = CType(resources.GetObject("btnLinkfiles.Image"), System.Drawing.Image)
        Me.ScanButton.Location = New System.Drawing.Point(8, 6)
        Me.ScanButton.Name = "btnLinkfiles"
        Me.ScanButton.Size = New System.Drawing.Size(153, 28)
        Me.ScanButton.TabIndex = 1
        Me.ScanButton.Text = "Link files (Create Hard Link)"
        Me.ScanButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ScanButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ScanButton.UseVisualStyleBackColor = True
        '
        'FileListView
        '
        Me.FileListView.AllowColumnReorder = True
        Me.FileListView.CheckBoxes = True
        Me.FileListView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileListView.FullRowSelect = True
        Me.FileListView.HideSelection = False
        Me.FileListView.LabelWrap = False
        Me.FileListView.Location = New System.Drawing.Point(8, 40)
        Me.FileListView.Name = "DuplicateFileView"
        Me.FileListView.ShowGroups = False
        Me.FileListView.ShowItemToolTips = True
        Me.FileListView.Size = New System.Drawing.Size(784, 447)
        Me.FileListView.TabIndex = 0
        Me.FileListView.UseCompatibleStateImageBehavior = False
        Me.FileListView.View = System.Windows.Forms.View.Details
        Me.FileListView.Visible = False
        Me.FileListView.ContextMenuStrip = Me.TreeContextMenu
        '
        'ResultsHintLabel
        '
        Me.ResultsHintLabel.BackColor = System.Drawing.Color.Transparent
        Me.ResultsHintLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResultsHintLabel.Location = New System.Drawing.Point(178, 3)
        Me.ResultsHintLabel.Name = "StartscanBtnLbl"
        Me.ResultsHintLabel.Size = New System.Drawing.Size(480, 34)
        Me.ResultsHintLabel.TabIndex = 9
        '
        'ToolBar
        '
        Me.ToolBar.AllowItemReorder = True
        Me.ToolBar.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolButton, Me.StartScanButton, Me.PreviewToolButton, Me.SelectionToolButton, Me.ActionToolButton, Me.OptionsToolButton, Me.ExitToolButton})
        Me.ToolBar.Location = New System.Drawing.Point(0, 24)
        Me.ToolBar.Name = "toolStripMenu"
        Me.ToolBar.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.ToolBar.Size = New System.Drawing.Size(1070, 39)
        Me.ToolBar.TabIndex = 1
        '
        'AboutToolButton
        '
        Me.AboutToolButton.Image = CType(resources.GetObject("startScanBtn.Image"), System.Drawing.Image)
        Me.AboutToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AboutToolButton.Name = "startScanBtn"
        Me.AboutToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.AboutToolButton.Size = New System.Drawing.Size(96, 36)
        Me.AboutToolButton.Text = "&About Duplicate Cleaner..."
        '
        'StartScanButton
        '
        Me.StartScanButton.Image = CType(resources.GetObject("ResetBtn.Image"), System.Drawing.Image)
        Me.StartScanButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StartScanButton.Name = "ResetBtn"
        Me.StartScanButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.StartScanButton.Size = New System.Drawing.Size(105, 36)
        Me.StartScanButton.Text = "Reset Mark"
        '
        'PreviewToolButton
        '
        Me.PreviewToolButton.Image = CType(resources.GetObject("ImportBtnMenu.Image"), System.Drawing.Image)
        Me.PreviewToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PreviewToolButton.Name = "ImportBtnMenu"
        Me.PreviewToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.PreviewToolButton.Size = New System.Drawing.Size(126, 36)
        Me.PreviewToolButton.Text = "Import Results"
        '
        'SelectionToolButton
        '
        Me.SelectionToolButton.Image = CType(resources.GetObject("ExportBtnMenu.Image"), System.Drawing.Image)
        Me.SelectionToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SelectionToolButton.Name = "ExportBtnMenu"
        Me.SelectionToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.SelectionToolButton.Size = New System.Drawing.Size(157, 36)
        Me.SelectionToolButton.Text = "Export Full Results"
        '
        'ActionToolButton
        '
        Me.ActionToolButton.Image = CType(resources.GetObject("mExportMarkedBtn.Image"), System.Drawing.Image)
        Me.ActionToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ActionToolButton.Name = "mExportMarkedBtn"
        Me.ActionToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.ActionToolButton.Size = New System.Drawing.Size(130, 36)
        Me.ActionToolButton.Text = "Export Marked"
        '
        'OptionsToolButton
        '
        Me.OptionsToolButton.Image = CType(resources.GetObject("mAutoMark.Image"), System.Drawing.Image)
        Me.OptionsToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OptionsToolButton.Name = "mAutoMark"
        Me.OptionsToolButton.Size = New System.Drawing.Size(119, 36)
        Me.OptionsToolButton.Text = "Save Configuration On Exit"
        '
        'ExitToolButton
        '
        Me.ExitToolButton.Image = CType(resources.GetObject("mDeleteFiles.Image"), System.Drawing.Image)
        Me.ExitToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitToolButton.Name = "mDeleteFiles"
        Me.ExitToolButton.Size = New System.Drawing.Size(61, 36)
        Me.ExitToolButton.Text = "Delete"
        '
        'Separator10
        '
        Me.Separator10.Name = "mHideMarked"
        Me.Separator10.Size = New System.Drawing.Size(6, 39)
        '
        'Separator11
        '
        Me.Separator11.Name = "ToolStripSeparator5"
        Me.Separator11.Size = New System.Drawing.Size(6, 39)
        '
        'ListContextMenu
        '
        Me.ListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextRemoveItem, Me.ContextAddItem, Me.ContextBrowseItem, Me.Separator7, Me.ManualEnterItem})
        Me.ListContextMenu.Name = "lvContextDups"
        Me.ListContextMenu.Size = New System.Drawing.Size(221, 98)
        '
        'ContextRemoveItem
        '
        Me.ContextRemoveItem.Name = "mOpenFiles"
        Me.ContextRemoveItem.Size = New System.Drawing.Size(220, 22)
        Me.ContextRemoveItem.Text = "Open Selected File(s)..."
        '
        'ContextAddItem
        '
        Me.ContextAddItem.Name = "mOpenDir"
        Me.ContextAddItem.Size = New System.Drawing.Size(220, 22)
        Me.ContextAddItem.Text = "Open Containing Folder(s)..."
        '
        'ContextBrowseItem
        '
        Me.ContextBrowseItem.Image = CType(resources.GetObject("mShowExifData.Image"), System.Drawing.Image)
        Me.ContextBrowseItem.Name = "mShowExifData"
        Me.ContextBrowseItem.Size = New System.Drawing.Size(220, 22)
        Me.ContextBrowseItem.Text = "Access Metadata"
        '
        'Separator7
        '
        Me.Separator7.Name = ResourceStrings2.GetString(1441336551)
        Me.Separator7.Size = New System.Drawing.Size(217, 6)
        '
        'ManualEnterItem
        '
        Me.ManualEnterItem.Name = ResourceStrings2.GetString(1441336457)
        Me.ManualEnterItem.Size = New System.Drawing.Size(220, 22)
        Me.ManualEnterItem.Text = ResourceStrings2.GetString(1441336471)
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileItem, Me.OpenFolderItem, Me.FileMenuSeparator, Me.MarkMenuItem, Me.UnmarkMenuItem, Me.MarkAllSelectedItem, Me.UnmarkAllSelectedItem, Me.ToggleMarkItem, Me.UnmarkAllItem, Me.InvertMarksItem, Me.Separator12, Me.JumpPrevMarkedItem, Me.JumpNextMarkedItem, Me.SelectionDialogItem, Me.ToolsMenuSeparator, Me.RemoveSelectedItem, Me.RemoveMarkedItem, Me.ToolbarSeparator, Me.RemoveMissingItem, Me.PropertiesItem, Me.RenameItem, Me.HelpMenuSeparator, Me.BreakHardLinkItem})
        Me.TreeContextMenu.Name = "cmenuFolderTools"
        Me.TreeContextMenu.Size = New System.Drawing.Size(242, 430)
        '
        'OpenFileItem
        '
        Me.OpenFileItem.Image = CType(resources.GetObject("mSelAllChild.Image"), System.Drawing.Image)
        Me.OpenFileItem.Name = "mSelAllChild"
        Me.OpenFileItem.Size = New System.Drawing.Size(241, 22)
        Me.OpenFileItem.Text = "Select All Child Folder"
        '
        'OpenFolderItem
        '
        Me.OpenFolderItem.Image = CType(resources.GetObject("mClearAllChild.Image"), System.Drawing.Image)
        Me.OpenFolderItem.Name = "mClearAllChild"
        Me.OpenFolderItem.Size = New System.Drawing.Size(241, 22)
        Me.OpenFolderItem.Text = "Clear All Child Folder"
        '
        'FileMenuSeparator
        '
        Me.FileMenuSeparator.Name = "ToolStripMenuItem10"
        Me.FileMenuSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'MarkMenuItem
        '
        Me.MarkMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarkAllByTypeItem, Me.MarkAllFolderItem, Me.MarkAllFolderTreeItem, Me.MarkMasterFolderItem, Me.MarkMasterFolderSubsItem})
        Me.MarkMenuItem.Image = CType(resources.GetObject("mOpenFolderTools.Image"), System.Drawing.Image)
        Me.MarkMenuItem.Name = "mOpenFolderTools"
        Me.MarkMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.MarkMenuItem.Text = "Open Selected Folder(s)..."
        '
        'MarkAllByTypeItem
        '
        Me.MarkAllByTypeItem.Image = CType(resources.GetObject("mScanFolder.Image"), System.Drawing.Image)
        Me.MarkAllByTypeItem.Name = "mScanFolder"
        Me.MarkAllByTypeItem.Size = New System.Drawing.Size(334, 22)
        Me.MarkAllByTypeItem.Text = "Scan Selected Folder(s) Super Source"
        '
        'MarkAllFolderItem
        '
        Me.MarkAllFolderItem.Image = CType(resources.GetObject("mCopyFolderToClip.Image"), System.Drawing.Image)
        Me.MarkAllFolderItem.Name = "mCopyFolderToClip"
        Me.MarkAllFolderItem.Size = New System.Drawing.Size(334, 22)
        Me.MarkAllFolderItem.Text = "Copy Selected Folder(s) To Clipboard"
        '
        'MarkAllFolderTreeItem
        '
        Me.MarkAllFolderTreeItem.Image = CType(resources.GetObject("mNewUserFolder.Image"), System.Drawing.Image)
        Me.MarkAllFolderTreeItem.Name = "mNewUserFolder"
        Me.MarkAllFolderTreeItem.Size = New System.Drawing.Size(334, 22)
        Me.MarkAllFolderTreeItem.Text = "Add New Super Target"
        '
        'MarkMasterFolderItem
        '
        Me.MarkMasterFolderItem.Image = CType(resources.GetObject("mCreateSubFoldersuperSource.Image"), System.Drawing.Image)
        Me.MarkMasterFolderItem.Name = "mCreateSubFoldersuperSource"
        Me.MarkMasterFolderItem.Size = New System.Drawing.Size(334, 22)
        Me.MarkMasterFolderItem.Text = "Create New Sub-Folder(s), Within Selected Folder(s), Super Source"
        '
        'MarkMasterFolderSubsItem
        '
        Me.MarkMasterFolderSubsItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441335385)), System.Drawing.Image)
        Me.MarkMasterFolderSubsItem.Name = "mCreateSubFolderSuperTarget"
        Me.MarkMasterFolderSubsItem.Size = New System.Drawing.Size(334, 22)
        Me.MarkMasterFolderSubsItem.Text = "Create Sub-Folder(s), Within Selected Folder(s), Super Target"
        '
        'UnmarkMenuItem
        '
        Me.UnmarkMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnmarkAllByTypeItem, Me.UnmarkAllFolderItem, Me.UnmarkAllFolderTreeItem, Me.UnmarkMasterFolderItem, Me.UnmarkMasterFolderSubsItem})
        Me.UnmarkMenuItem.Image = CType(resources.GetObject("mCopyToFolder.Image"), System.Drawing.Image)
        Me.UnmarkMenuItem.Name = "mCopyToFolder"
        Me.UnmarkMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.UnmarkMenuItem.Text = "Copy Selected Folder(s)'s To Super Source"
        '
        'UnmarkAllByTypeItem
        '
        Me.UnmarkAllByTypeItem.Name = "mMoveToFolder"
        Me.UnmarkAllByTypeItem.Size = New System.Drawing.Size(347, 22)
        Me.UnmarkAllByTypeItem.Text = "Move Selected Folder(s)'s To Super Source"
        '
        'UnmarkAllFolderItem
        '
        Me.UnmarkAllFolderItem.Name = "mDelSource"
        Me.UnmarkAllFolderItem.Size = New System.Drawing.Size(347, 22)
        Me.UnmarkAllFolderItem.Text = "Delete Selected Folder(s)"
        '
        'UnmarkAllFolderTreeItem
        '
        Me.UnmarkAllFolderTreeItem.Name = "mPropFolder"
        Me.UnmarkAllFolderTreeItem.Size = New System.Drawing.Size(347, 22)
        Me.UnmarkAllFolderTreeItem.Text = "Preview Folder Properties"
        '
        'UnmarkMasterFolderItem
        '
        Me.UnmarkMasterFolderItem.Name = "mFilter"
        Me.UnmarkMasterFolderItem.Size = New System.Drawing.Size(347, 22)
        Me.UnmarkMasterFolderItem.Text = "Filter Selected Item"
        '
        'UnmarkMasterFolderSubsItem
        '
        Me.UnmarkMasterFolderSubsItem.Name = "mNone"
        Me.UnmarkMasterFolderSubsItem.Size = New System.Drawing.Size(347, 22)
        Me.UnmarkMasterFolderSubsItem.Text = "Clear Filter"
        '
        'MarkAllSelectedItem
        '
        Me.MarkAllSelectedItem.Name = "ToolStripMenuItem3"
        Me.MarkAllSelectedItem.Size = New System.Drawing.Size(241, 22)
        Me.MarkAllSelectedItem.Text = "Protect SubFolder Only"
        '
        'UnmarkAllSelectedItem
        '
        Me.UnmarkAllSelectedItem.Name = "ToolStripMenuItem4"
        Me.UnmarkAllSelectedItem.Size = New System.Drawing.Size(241, 22)
        Me.UnmarkAllSelectedItem.Text = "Scan SubFolder Only"
        '
        'ToggleMarkItem
        '
        Me.ToggleMarkItem.Name = "ToolStripMenuItem5"
        Me.ToggleMarkItem.Size = New System.Drawing.Size(241, 22)
        Me.ToggleMarkItem.Text = "Copy Only"
        '
        'UnmarkAllItem
        '
        Me.UnmarkAllItem.Name = "ToolStripMenuItem6"
        Me.UnmarkAllItem.Size = New System.Drawing.Size(241, 22)
        Me.UnmarkAllItem.Text = "Move Only"
        '
        'InvertMarksItem
        '
        Me.InvertMarksItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441346914)), System.Drawing.Image)
        Me.InvertMarksItem.Name = "ToolStripMenuItem7"
        Me.InvertMarksItem.Size = New System.Drawing.Size(241, 22)
        Me.InvertMarksItem.Text = "Delete Only"
        '
        'Separator12
        '
        Me.Separator12.Name = "ToolStripMenuItem8"
        Me.Separator12.Size = New System.Drawing.Size(238, 6)
        '
        'JumpPrevMarkedItem
        '
        Me.JumpPrevMarkedItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441347057)), System.Drawing.Image)
        Me.JumpPrevMarkedItem.Name = "mSelFilter2"
        Me.JumpPrevMarkedItem.Size = New System.Drawing.Size(241, 22)
        Me.JumpPrevMarkedItem.Text = "Selected filter"
        '
        'JumpNextMarkedItem
        '
        Me.JumpNextMarkedItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441346654)), System.Drawing.Image)
        Me.JumpNextMarkedItem.Name = "mSelFilter1"
        Me.JumpNextMarkedItem.Size = New System.Drawing.Size(241, 22)
        Me.JumpNextMarkedItem.Text = "Selected filter"
        '
        'SelectionDialogItem
        '
        Me.SelectionDialogItem.Name = "mSelFilter0"
        Me.SelectionDialogItem.Size = New System.Drawing.Size(241, 22)
        Me.SelectionDialogItem.Text = "Export Full Results"
        '
        'ToolsMenuSeparator
        '
        Me.ToolsMenuSeparator.Name = "ToolStripMenuItem11"
        Me.ToolsMenuSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'RemoveSelectedItem
        '
        Me.RemoveSelectedItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441346785)), System.Drawing.Image)
        Me.RemoveSelectedItem.Name = "mCheckHashList"
        Me.RemoveSelectedItem.Size = New System.Drawing.Size(241, 22)
        Me.RemoveSelectedItem.Text = "Add Checked items to hash list"
        '
        'RemoveMarkedItem
        '
        Me.RemoveMarkedItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441347395)), System.Drawing.Image)
        Me.RemoveMarkedItem.Name = "mUncheckHashList"
        Me.RemoveMarkedItem.Size = New System.Drawing.Size(241, 22)
        Me.RemoveMarkedItem.Text = "Uncheck items in the hash list"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolStripMenuItem9"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'RemoveMissingItem
        '
        Me.RemoveMissingItem.Name = "mCheckSame"
        Me.RemoveMissingItem.Size = New System.Drawing.Size(241, 22)
        Me.RemoveMissingItem.Text = "Refresh Folder Tree"
        '
        'PropertiesItem
        '
        Me.PropertiesItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441347552)), System.Drawing.Image)
        Me.PropertiesItem.Name = "mCheckDiff"
        Me.PropertiesItem.Size = New System.Drawing.Size(241, 22)
        Me.PropertiesItem.Text = "Check All Differant Item(s)"
        '
        'RenameItem
        '
        Me.RenameItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441347147)), System.Drawing.Image)
        Me.RenameItem.Name = "mCheckCustom"
        Me.RenameItem.Size = New System.Drawing.Size(241, 22)
        Me.RenameItem.Text = "Custom Check..."
        Me.RenameItem.Visible = False
        '
        'HelpMenuSeparator
        '
        Me.HelpMenuSeparator.Name = "ToolStripMenuItem12"
        Me.HelpMenuSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'BreakHardLinkItem
        '
        Me.BreakHardLinkItem.Image = CType(resources.GetObject("mSelOneAll.Image"), System.Drawing.Image)
        Me.BreakHardLinkItem.Name = "mSelOneAll"
        Me.BreakHardLinkItem.Size = New System.Drawing.Size(241, 22)
        Me.BreakHardLinkItem.Text = "Deselect All And Choose One"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFiles"
        '
        'DC_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1070, 666)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.MainTabs)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(920, 680)
        Me.Name = "DC_Main"
        Me.Text = "Duplicate Cleaner"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MainTabs.ResumeLayout(False)
        Me.SettingsTabPage.ResumeLayout(False)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FolderGroupBox.ResumeLayout(False)
        Me.FolderTreeGroup.ResumeLayout(False)
        Me.DateOptionsGroup.ResumeLayout(False)
        Me.DateOptionsGroup.PerformLayout()
        Me.SizeRangeGroup.ResumeLayout(False)
        Me.SizeRangeGroup.PerformLayout()
        Me.CompareGroup.ResumeLayout(False)
        Me.CompareGroup.PerformLayout()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mp3PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterGroup.ResumeLayout(False)
        Me.FilterGroup.PerformLayout()
        Me.ResultsTabPage.ResumeLayout(False)
        Me.ResultsTabPage.PerformLayout()
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.ListContextMenu.ResumeLayout(False)
        Me.TreeContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
