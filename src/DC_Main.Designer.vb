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
        Me.ScanOptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuOptionsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mScanSubChk = New System.Windows.Forms.ToolStripMenuItem
        Me.mSysScan = New System.Windows.Forms.ToolStripMenuItem
        Me.FollowReparseItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowSizesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mIgHardLink = New System.Windows.Forms.ToolStripMenuItem
        Me.mIgZero = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RescanMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowHiddenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadImageTagsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScanMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mWinSys = New System.Windows.Forms.ToolStripMenuItem
        Me.mProgfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mExeDll = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mSelLang = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowLogMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.FilterGroupBox = New System.Windows.Forms.GroupBox
        Me.FolderTree = New System.Windows.Forms.TreeView
        Me.DateOptionsGroup = New System.Windows.Forms.GroupBox
        Me.ExactModeRadio = New System.Windows.Forms.RadioButton
        Me.NameModeRadio = New System.Windows.Forms.RadioButton
        Me.ContentModeRadio = New System.Windows.Forms.RadioButton
        Me.MinDatePicker = New System.Windows.Forms.DateTimePicker
        Me.MaxDatePicker = New System.Windows.Forms.DateTimePicker
        Me.MaxDateLbl = New System.Windows.Forms.Label
        Me.MinDateLbl = New System.Windows.Forms.Label
        Me.DateRangeGroup = New System.Windows.Forms.GroupBox
        Me.UseDateCheck = New System.Windows.Forms.CheckBox
        Me.MinFileSizeTxt = New System.Windows.Forms.TextBox
        Me.MaxLbl = New System.Windows.Forms.Label
        Me.MaxFileSizeTxt = New System.Windows.Forms.TextBox
        Me.MinLbl = New System.Windows.Forms.Label
        Me.FileSizeGroup = New System.Windows.Forms.GroupBox
        Me.HeaderPictureBox = New System.Windows.Forms.PictureBox
        Me.FooterPictureBox = New System.Windows.Forms.PictureBox
        Me.SameCrDateChk = New System.Windows.Forms.CheckBox
        Me.SameAlbumMP3 = New System.Windows.Forms.CheckBox
        Me.SameName = New System.Windows.Forms.CheckBox
        Me.SameArtistMP3 = New System.Windows.Forms.CheckBox
        Me.SameTitleMP3 = New System.Windows.Forms.CheckBox
        Me.SameCRC = New System.Windows.Forms.CheckBox
        Me.SameDate = New System.Windows.Forms.CheckBox
        Me.SameSize = New System.Windows.Forms.CheckBox
        Me.CompareGroup = New System.Windows.Forms.GroupBox
        Me.ScanLabel = New System.Windows.Forms.Label
        Me.StatusInfoLabel = New System.Windows.Forms.Label
        Me.ExcludeFilter = New System.Windows.Forms.ComboBox
        Me.FFSelButton = New System.Windows.Forms.Button
        Me.FileFilter = New System.Windows.Forms.ComboBox
        Me.MainTabPage = New System.Windows.Forms.TabPage
        Me.AllGroupsSelectButton = New System.Windows.Forms.Button
        Me.ViewImageTagsButton = New System.Windows.Forms.Button
        Me.ViewGroupsButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.ProgressLabel = New System.Windows.Forms.Label
        Me.StartButton = New System.Windows.Forms.Button
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.ScanButton = New System.Windows.Forms.Button
        Me.FileListView = New System.Windows.Forms.ListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolBar = New System.Windows.Forms.ToolStrip
        Me.FirstToolButton = New System.Windows.Forms.ToolStripButton
        Me.StartScanButton = New System.Windows.Forms.ToolStripButton
        Me.FourthToolButton = New System.Windows.Forms.ToolStripButton
        Me.SecondToolButton = New System.Windows.Forms.ToolStripButton
        Me.ThirdToolButton = New System.Windows.Forms.ToolStripButton
        Me.MoreOptionsButton = New System.Windows.Forms.ToolStripButton
        Me.ScanToolButton = New System.Windows.Forms.ToolStripButton
        Me.Separator10 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator11 = New System.Windows.Forms.ToolStripSeparator
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.ListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ContextDeleteItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextOpenItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSelectItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ManualEnterItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearSelectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.FilterMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentFoldersMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkMasterFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkMasterFolderSubsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WebsiteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllByTypeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllFolderTreeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkMasterFolderItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkMasterFolderSubsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkAllSelectedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnmarkAllSelectedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertSelectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator12 = New System.Windows.Forms.ToolStripSeparator
        Me.JumpPrevMarkedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JumpNextMarkedItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportLoadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.MainTabs.SuspendLayout()
        Me.SettingsTabPage.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FolderGroupBox.SuspendLayout()
        Me.FilterGroupBox.SuspendLayout()
        Me.DateOptionsGroup.SuspendLayout()
        Me.DateRangeGroup.SuspendLayout()
        Me.FileSizeGroup.SuspendLayout()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FooterPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CompareGroup.SuspendLayout()
        Me.MainTabPage.SuspendLayout()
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
        Me.mView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mPreview, Me.ScanOptionsMenuItem, Me.ExitSeparator, Me.ExitMenuItem})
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
        'ScanOptionsMenuItem
        '
        Me.ScanOptionsMenuItem.Image = CType(resources.GetObject("mBrowseMarked.Image"), System.Drawing.Image)
        Me.ScanOptionsMenuItem.Name = "mBrowseMarked"
        Me.ScanOptionsMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ScanOptionsMenuItem.Text = "Browse Marked files"
        '
        'ExitSeparator
        '
        Me.ExitSeparator.Name = "ToolStripSeparator3"
        Me.ExitSeparator.Size = New System.Drawing.Size(183, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Image = CType(resources.GetObject("mRefreshTree.Image"), System.Drawing.Image)
        Me.ExitMenuItem.Name = "mRefreshTree"
        Me.ExitMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ExitMenuItem.Text = "Refresh Folder Tree"
        '
        'menuOptionsMenu
        '
        Me.menuOptionsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mScanSubChk, Me.mSysScan, Me.FollowReparseItem, Me.ShowSizesMenuItem, Me.mIgHardLink, Me.mIgZero, Me.ReportMenuItem, Me.ShowHiddenMenuItem, Me.ReadImageTagsItem, Me.ScanMenuSeparator, Me.mWinSys, Me.mProgfiles, Me.mExeDll, Me.Separator8, Me.AboutMenuItem, Me.OptionsMenuSeparator, Me.mSelLang, Me.ShowLogMenuItem})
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
        'FollowReparseItem
        '
        Me.FollowReparseItem.CheckOnClick = True
        Me.FollowReparseItem.Name = "mCheckLinks"
        Me.FollowReparseItem.Size = New System.Drawing.Size(347, 22)
        Me.FollowReparseItem.Text = "Scan Shorcuts (Http links and Internet shortcuts)"
        '
        'ShowSizesMenuItem
        '
        Me.ShowSizesMenuItem.CheckOnClick = True
        Me.ShowSizesMenuItem.Name = "mScanHiddenFiles"
        Me.ShowSizesMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.ShowSizesMenuItem.Text = "Scan Hidden Files"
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
        'ReportMenuItem
        '
        Me.ReportMenuItem.CheckOnClick = True
        Me.ReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RescanMenuItem, Me.ReportSaveMenuItem})
        Me.ReportMenuItem.Name = "mSizeIgnore"
        Me.ReportMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.ReportMenuItem.Text = "Ignore Files By Size Limit"
        '
        'RescanMenuItem
        '
        Me.RescanMenuItem.Enabled = False
        Me.RescanMenuItem.Name = "mIgSizeLess"
        Me.RescanMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.RescanMenuItem.Text = "Less ..."
        '
        'ReportSaveMenuItem
        '
        Me.ReportSaveMenuItem.Enabled = False
        Me.ReportSaveMenuItem.Name = "mIgSizeGreat"
        Me.ReportSaveMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ReportSaveMenuItem.Text = "Greater ..."
        '
        'ShowHiddenMenuItem
        '
        Me.ShowHiddenMenuItem.CheckOnClick = True
        Me.ShowHiddenMenuItem.Name = "mSetToZero"
        Me.ShowHiddenMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.ShowHiddenMenuItem.Text = "Set Files Size To Zero After Delete"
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
        'AboutMenuItem
        '
        Me.AboutMenuItem.CheckOnClick = True
        Me.AboutMenuItem.Name = "mAutoRefresh"
        Me.AboutMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.AboutMenuItem.Text = "Response of winows file operation"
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
        'ShowLogMenuItem
        '
        Me.ShowLogMenuItem.Name = "mSaveConfig"
        Me.ShowLogMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.ShowLogMenuItem.Text = "Save Configuration On Exit"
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
        Me.MainTabs.Controls.Add(Me.MainTabPage)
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
        Me.SettingsTabPage.Controls.Add(Me.FilterGroupBox)
        Me.SettingsTabPage.Controls.Add(Me.DateOptionsGroup)
        Me.SettingsTabPage.Controls.Add(Me.DateRangeGroup)
        Me.SettingsTabPage.Controls.Add(Me.FileSizeGroup)
        Me.SettingsTabPage.Controls.Add(Me.CompareGroup)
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
        'FilterGroupBox
        '
        Me.FilterGroupBox.Controls.Add(Me.FolderTree)
        Me.FilterGroupBox.Location = New System.Drawing.Point(8, 244)
        Me.FilterGroupBox.Name = "TreeViewFolderPreview"
        Me.FilterGroupBox.Size = New System.Drawing.Size(403, 237)
        Me.FilterGroupBox.TabIndex = 4
        Me.FilterGroupBox.TabStop = False
        Me.FilterGroupBox.Text = "Target Folders"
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
        Me.DateOptionsGroup.Controls.Add(Me.ExactModeRadio)
        Me.DateOptionsGroup.Controls.Add(Me.NameModeRadio)
        Me.DateOptionsGroup.Controls.Add(Me.ContentModeRadio)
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
        'ExactModeRadio
        '
        Me.ExactModeRadio.AutoSize = True
        Me.ExactModeRadio.Location = New System.Drawing.Point(10, 69)
        Me.ExactModeRadio.Name = "rdoBtnCrDate"
        Me.ExactModeRadio.Size = New System.Drawing.Size(78, 20)
        Me.ExactModeRadio.TabIndex = 2
        Me.ExactModeRadio.TabStop = True
        Me.ExactModeRadio.Text = "CreateDate"
        Me.ExactModeRadio.UseVisualStyleBackColor = True
        '
        'NameModeRadio
        '
        Me.NameModeRadio.AutoSize = True
        Me.NameModeRadio.Location = New System.Drawing.Point(10, 45)
        Me.NameModeRadio.Name = "rdoBtnLastAccDate"
        Me.NameModeRadio.Size = New System.Drawing.Size(74, 20)
        Me.NameModeRadio.TabIndex = 1
        Me.NameModeRadio.TabStop = True
        Me.NameModeRadio.Text = "AccDate"
        Me.NameModeRadio.UseVisualStyleBackColor = True
        '
        'ContentModeRadio
        '
        Me.ContentModeRadio.AutoSize = True
        Me.ContentModeRadio.Location = New System.Drawing.Point(10, 21)
        Me.ContentModeRadio.Name = "rdoBtnModifyDate"
        Me.ContentModeRadio.Size = New System.Drawing.Size(81, 20)
        Me.ContentModeRadio.TabIndex = 0
        Me.ContentModeRadio.TabStop = True
        Me.ContentModeRadio.Text = "ModifyDate"
        Me.ContentModeRadio.UseVisualStyleBackColor = True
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
        'DateRangeGroup
        '
        Me.DateRangeGroup.Controls.Add(Me.UseDateCheck)
        Me.DateRangeGroup.Controls.Add(Me.MinFileSizeTxt)
        Me.DateRangeGroup.Controls.Add(Me.MaxLbl)
        Me.DateRangeGroup.Controls.Add(Me.MaxFileSizeTxt)
        Me.DateRangeGroup.Controls.Add(Me.MinLbl)
        Me.DateRangeGroup.Location = New System.Drawing.Point(570, 6)
        Me.DateRangeGroup.Name = "dateRangeGroupbox"
        Me.DateRangeGroup.Size = New System.Drawing.Size(283, 100)
        Me.DateRangeGroup.TabIndex = 2
        Me.DateRangeGroup.TabStop = False
        Me.DateRangeGroup.Text = "Files Size to search"
        '
        'UseDateCheck
        '
        Me.UseDateCheck.AutoSize = True
        Me.UseDateCheck.Location = New System.Drawing.Point(9, 19)
        Me.UseDateCheck.Name = "ckbEnableSizeRangeLimit"
        Me.UseDateCheck.Size = New System.Drawing.Size(79, 20)
        Me.UseDateCheck.TabIndex = 0
        Me.UseDateCheck.Text = "Limit size"
        Me.UseDateCheck.UseVisualStyleBackColor = True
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
        'FileSizeGroup
        '
        Me.FileSizeGroup.Controls.Add(Me.HeaderPictureBox)
        Me.FileSizeGroup.Controls.Add(Me.FooterPictureBox)
        Me.FileSizeGroup.Controls.Add(Me.SameCrDateChk)
        Me.FileSizeGroup.Controls.Add(Me.SameAlbumMP3)
        Me.FileSizeGroup.Controls.Add(Me.SameName)
        Me.FileSizeGroup.Controls.Add(Me.SameArtistMP3)
        Me.FileSizeGroup.Controls.Add(Me.SameTitleMP3)
        Me.FileSizeGroup.Controls.Add(Me.SameCRC)
        Me.FileSizeGroup.Controls.Add(Me.SameDate)
        Me.FileSizeGroup.Controls.Add(Me.SameSize)
        Me.FileSizeGroup.Location = New System.Drawing.Point(147, 100)
        Me.FileSizeGroup.Name = "GroupBox12"
        Me.FileSizeGroup.Size = New System.Drawing.Size(403, 125)
        Me.FileSizeGroup.TabIndex = 1
        Me.FileSizeGroup.TabStop = False
        Me.FileSizeGroup.Text = "Files considered 'Same' if ALL the following options are matched"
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
        'FooterPictureBox
        '
        Me.FooterPictureBox.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.FooterPictureBox.Location = New System.Drawing.Point(209, 22)
        Me.FooterPictureBox.Name = "PictureBox3"
        Me.FooterPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.FooterPictureBox.TabIndex = 20
        Me.FooterPictureBox.TabStop = False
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
        'CompareGroup
        '
        Me.CompareGroup.Controls.Add(Me.ScanLabel)
        Me.CompareGroup.Controls.Add(Me.StatusInfoLabel)
        Me.CompareGroup.Controls.Add(Me.ExcludeFilter)
        Me.CompareGroup.Controls.Add(Me.FFSelButton)
        Me.CompareGroup.Controls.Add(Me.FileFilter)
        Me.CompareGroup.Location = New System.Drawing.Point(147, 6)
        Me.CompareGroup.Name = "GroupBox11"
        Me.CompareGroup.Size = New System.Drawing.Size(403, 88)
        Me.CompareGroup.TabIndex = 0
        Me.CompareGroup.TabStop = False
        Me.CompareGroup.Text = "File Filters"
        '
        'ScanLabel
        '
        Me.ScanLabel.AutoSize = True
        Me.ScanLabel.Location = New System.Drawing.Point(12, 50)
        Me.ScanLabel.Name = "Label2"
        Me.ScanLabel.Size = New System.Drawing.Size(59, 16)
        Me.ScanLabel.TabIndex = 1
        Me.ScanLabel.Text = "Exclude:"
        '
        'StatusInfoLabel
        '
        Me.StatusInfoLabel.AutoSize = True
        Me.StatusInfoLabel.Location = New System.Drawing.Point(15, 23)
        Me.StatusInfoLabel.Name = "Label1"
        Me.StatusInfoLabel.Size = New System.Drawing.Size(54, 16)
        Me.StatusInfoLabel.TabIndex = 0
        Me.StatusInfoLabel.Text = "Include:"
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
        'MainTabPage
        '
        Me.MainTabPage.Controls.Add(Me.AllGroupsSelectButton)
        Me.MainTabPage.Controls.Add(Me.ViewImageTagsButton)
        Me.MainTabPage.Controls.Add(Me.ViewGroupsButton)
        Me.MainTabPage.Controls.Add(Me.CancelButton)
        Me.MainTabPage.Controls.Add(Me.ProgressLabel)
        Me.MainTabPage.Controls.Add(Me.StartButton)
        Me.MainTabPage.Controls.Add(Me.InfoLabel)
        Me.MainTabPage.Controls.Add(Me.ScanButton)
        Me.MainTabPage.Controls.Add(Me.FileListView)
        Me.MainTabPage.Controls.Add(Me.Label1)
        Me.MainTabPage.Location = New System.Drawing.Point(4, 25)
        Me.MainTabPage.Name = "tabExpResults"
        Me.MainTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.MainTabPage.Size = New System.Drawing.Size(1014, 523)
        Me.MainTabPage.TabIndex = 1
        Me.MainTabPage.Text = "Explore Results"
        Me.MainTabPage.UseVisualStyleBackColor = True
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
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.Color.Transparent
        Me.CancelButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(468, 6)
        Me.CancelButton.Name = "AutoMarkBtn"
        Me.CancelButton.Size = New System.Drawing.Size(83, 28)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Auto Mark"
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'ProgressLabel
        '
        Me.ProgressLabel.AutoSize = True
        Me.ProgressLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressLabel.ForeColor = System.Drawing.Color.Black
        Me.ProgressLabel.Location = New System.Drawing.Point(184, 12)
        Me.ProgressLabel.Name = "MarkedSize"
        Me.ProgressLabel.Size = New System.Drawing.Size(100, 16)
        Me.ProgressLabel.TabIndex = 4
        Me.ProgressLabel.Text = "Marked Size:  0 kb"
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.Transparent
        Me.StartButton.Enabled = False
        Me.StartButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartButton.Location = New System.Drawing.Point(290, 6)
        Me.StartButton.Name = "btnMarkExt"
        Me.StartButton.Size = New System.Drawing.Size(83, 28)
        Me.StartButton.TabIndex = 3
        Me.StartButton.Text = "Select Files"
        Me.StartButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.StartButton.UseVisualStyleBackColor = False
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
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(178, 3)
        Me.Label1.Name = "StartscanBtnLbl"
        Me.Label1.Size = New System.Drawing.Size(480, 34)
        Me.Label1.TabIndex = 9
        '
        'ToolBar
        '
        Me.ToolBar.AllowItemReorder = True
        Me.ToolBar.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstToolButton, Me.StartScanButton, Me.FourthToolButton, Me.SecondToolButton, Me.ThirdToolButton, Me.MoreOptionsButton, Me.ScanToolButton})
        Me.ToolBar.Location = New System.Drawing.Point(0, 24)
        Me.ToolBar.Name = "toolStripMenu"
        Me.ToolBar.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.ToolBar.Size = New System.Drawing.Size(1070, 39)
        Me.ToolBar.TabIndex = 1
        '
        'FirstToolButton
        '
        Me.FirstToolButton.Image = CType(resources.GetObject("startScanBtn.Image"), System.Drawing.Image)
        Me.FirstToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FirstToolButton.Name = "startScanBtn"
        Me.FirstToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.FirstToolButton.Size = New System.Drawing.Size(96, 36)
        Me.FirstToolButton.Text = "&About Duplicate Cleaner..."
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
        'FourthToolButton
        '
        Me.FourthToolButton.Image = CType(resources.GetObject("ImportBtnMenu.Image"), System.Drawing.Image)
        Me.FourthToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FourthToolButton.Name = "ImportBtnMenu"
        Me.FourthToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.FourthToolButton.Size = New System.Drawing.Size(126, 36)
        Me.FourthToolButton.Text = "Import Results"
        '
        'SecondToolButton
        '
        Me.SecondToolButton.Image = CType(resources.GetObject("ExportBtnMenu.Image"), System.Drawing.Image)
        Me.SecondToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SecondToolButton.Name = "ExportBtnMenu"
        Me.SecondToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.SecondToolButton.Size = New System.Drawing.Size(157, 36)
        Me.SecondToolButton.Text = "Export Full Results"
        '
        'ThirdToolButton
        '
        Me.ThirdToolButton.Image = CType(resources.GetObject("mExportMarkedBtn.Image"), System.Drawing.Image)
        Me.ThirdToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ThirdToolButton.Name = "mExportMarkedBtn"
        Me.ThirdToolButton.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.ThirdToolButton.Size = New System.Drawing.Size(130, 36)
        Me.ThirdToolButton.Text = "Export Marked"
        '
        'MoreOptionsButton
        '
        Me.MoreOptionsButton.Image = CType(resources.GetObject("mAutoMark.Image"), System.Drawing.Image)
        Me.MoreOptionsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoreOptionsButton.Name = "mAutoMark"
        Me.MoreOptionsButton.Size = New System.Drawing.Size(119, 36)
        Me.MoreOptionsButton.Text = "Save Configuration On Exit"
        '
        'ScanToolButton
        '
        Me.ScanToolButton.Image = CType(resources.GetObject("mDeleteFiles.Image"), System.Drawing.Image)
        Me.ScanToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ScanToolButton.Name = "mDeleteFiles"
        Me.ScanToolButton.Size = New System.Drawing.Size(61, 36)
        Me.ScanToolButton.Text = "Delete"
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
        Me.ListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextDeleteItem, Me.ContextOpenItem, Me.ContextSelectItem, Me.Separator7, Me.ManualEnterItem})
        Me.ListContextMenu.Name = "lvContextDups"
        Me.ListContextMenu.Size = New System.Drawing.Size(221, 98)
        '
        'ContextDeleteItem
        '
        Me.ContextDeleteItem.Name = "mOpenFiles"
        Me.ContextDeleteItem.Size = New System.Drawing.Size(220, 22)
        Me.ContextDeleteItem.Text = "Open Selected File(s)..."
        '
        'ContextOpenItem
        '
        Me.ContextOpenItem.Name = "mOpenDir"
        Me.ContextOpenItem.Size = New System.Drawing.Size(220, 22)
        Me.ContextOpenItem.Text = "Open Containing Folder(s)..."
        '
        'ContextSelectItem
        '
        Me.ContextSelectItem.Image = CType(resources.GetObject("mShowExifData.Image"), System.Drawing.Image)
        Me.ContextSelectItem.Name = "mShowExifData"
        Me.ContextSelectItem.Size = New System.Drawing.Size(220, 22)
        Me.ContextSelectItem.Text = "Access Metadata"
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
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllMenuItem, Me.ClearSelectionMenuItem, Me.FileMenuSeparator, Me.FilterMenuItem, Me.WebsiteMenuItem, Me.MarkAllSelectedItem, Me.UnmarkAllSelectedItem, Me.InvertSelectionMenuItem, Me.LanguageMenuItem, Me.OpenFolderMenuItem, Me.Separator12, Me.JumpPrevMarkedItem, Me.JumpNextMarkedItem, Me.SortMenuItem, Me.ToolsMenuSeparator, Me.SettingsMenuItem, Me.ReportLoadMenuItem, Me.ToolbarSeparator, Me.HelpMenuItem, Me.ExportMenuItem, Me.ImportMenuItem, Me.HelpMenuSeparator, Me.DeleteMenuItem})
        Me.TreeContextMenu.Name = "cmenuFolderTools"
        Me.TreeContextMenu.Size = New System.Drawing.Size(242, 430)
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Image = CType(resources.GetObject("mSelAllChild.Image"), System.Drawing.Image)
        Me.SelectAllMenuItem.Name = "mSelAllChild"
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.SelectAllMenuItem.Text = "Select All Child Folder"
        '
        'ClearSelectionMenuItem
        '
        Me.ClearSelectionMenuItem.Image = CType(resources.GetObject("mClearAllChild.Image"), System.Drawing.Image)
        Me.ClearSelectionMenuItem.Name = "mClearAllChild"
        Me.ClearSelectionMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ClearSelectionMenuItem.Text = "Clear All Child Folder"
        '
        'FileMenuSeparator
        '
        Me.FileMenuSeparator.Name = "ToolStripMenuItem10"
        Me.FileMenuSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'FilterMenuItem
        '
        Me.FilterMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateMenuItem, Me.RecentFoldersMenuItem, Me.OptionsMenuItem, Me.MarkMasterFolderItem, Me.MarkMasterFolderSubsItem})
        Me.FilterMenuItem.Image = CType(resources.GetObject("mOpenFolderTools.Image"), System.Drawing.Image)
        Me.FilterMenuItem.Name = "mOpenFolderTools"
        Me.FilterMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.FilterMenuItem.Text = "Open Selected Folder(s)..."
        '
        'UpdateMenuItem
        '
        Me.UpdateMenuItem.Image = CType(resources.GetObject("mScanFolder.Image"), System.Drawing.Image)
        Me.UpdateMenuItem.Name = "mScanFolder"
        Me.UpdateMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.UpdateMenuItem.Text = "Scan Selected Folder(s) Super Source"
        '
        'RecentFoldersMenuItem
        '
        Me.RecentFoldersMenuItem.Image = CType(resources.GetObject("mCopyFolderToClip.Image"), System.Drawing.Image)
        Me.RecentFoldersMenuItem.Name = "mCopyFolderToClip"
        Me.RecentFoldersMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.RecentFoldersMenuItem.Text = "Copy Selected Folder(s) To Clipboard"
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.Image = CType(resources.GetObject("mNewUserFolder.Image"), System.Drawing.Image)
        Me.OptionsMenuItem.Name = "mNewUserFolder"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.OptionsMenuItem.Text = "Add New Super Target"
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
        'WebsiteMenuItem
        '
        Me.WebsiteMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnmarkAllByTypeItem, Me.UnmarkAllFolderItem, Me.UnmarkAllFolderTreeItem, Me.UnmarkMasterFolderItem, Me.UnmarkMasterFolderSubsItem})
        Me.WebsiteMenuItem.Image = CType(resources.GetObject("mCopyToFolder.Image"), System.Drawing.Image)
        Me.WebsiteMenuItem.Name = "mCopyToFolder"
        Me.WebsiteMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.WebsiteMenuItem.Text = "Copy Selected Folder(s)'s To Super Source"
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
        'InvertSelectionMenuItem
        '
        Me.InvertSelectionMenuItem.Name = "ToolStripMenuItem5"
        Me.InvertSelectionMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.InvertSelectionMenuItem.Text = "Copy Only"
        '
        'LanguageMenuItem
        '
        Me.LanguageMenuItem.Name = "ToolStripMenuItem6"
        Me.LanguageMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.LanguageMenuItem.Text = "Move Only"
        '
        'OpenFolderMenuItem
        '
        Me.OpenFolderMenuItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441346914)), System.Drawing.Image)
        Me.OpenFolderMenuItem.Name = "ToolStripMenuItem7"
        Me.OpenFolderMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.OpenFolderMenuItem.Text = "Delete Only"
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
        'SortMenuItem
        '
        Me.SortMenuItem.Name = "mSelFilter0"
        Me.SortMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.SortMenuItem.Text = "Export Full Results"
        '
        'ToolsMenuSeparator
        '
        Me.ToolsMenuSeparator.Name = "ToolStripMenuItem11"
        Me.ToolsMenuSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441346785)), System.Drawing.Image)
        Me.SettingsMenuItem.Name = "mCheckHashList"
        Me.SettingsMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.SettingsMenuItem.Text = "Add Checked items to hash list"
        '
        'ReportLoadMenuItem
        '
        Me.ReportLoadMenuItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441347395)), System.Drawing.Image)
        Me.ReportLoadMenuItem.Name = "mUncheckHashList"
        Me.ReportLoadMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ReportLoadMenuItem.Text = "Uncheck items in the hash list"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolStripMenuItem9"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "mCheckSame"
        Me.HelpMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.HelpMenuItem.Text = "Refresh Folder Tree"
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441347552)), System.Drawing.Image)
        Me.ExportMenuItem.Name = "mCheckDiff"
        Me.ExportMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ExportMenuItem.Text = "Check All Differant Item(s)"
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441347147)), System.Drawing.Image)
        Me.ImportMenuItem.Name = "mCheckCustom"
        Me.ImportMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ImportMenuItem.Text = "Custom Check..."
        Me.ImportMenuItem.Visible = False
        '
        'HelpMenuSeparator
        '
        Me.HelpMenuSeparator.Name = "ToolStripMenuItem12"
        Me.HelpMenuSeparator.Size = New System.Drawing.Size(238, 6)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Image = CType(resources.GetObject("mSelOneAll.Image"), System.Drawing.Image)
        Me.DeleteMenuItem.Name = "mSelOneAll"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.DeleteMenuItem.Text = "Deselect All And Choose One"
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
        Me.FilterGroupBox.ResumeLayout(False)
        Me.DateOptionsGroup.ResumeLayout(False)
        Me.DateOptionsGroup.PerformLayout()
        Me.DateRangeGroup.ResumeLayout(False)
        Me.DateRangeGroup.PerformLayout()
        Me.FileSizeGroup.ResumeLayout(False)
        Me.FileSizeGroup.PerformLayout()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FooterPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompareGroup.ResumeLayout(False)
        Me.CompareGroup.PerformLayout()
        Me.MainTabPage.ResumeLayout(False)
        Me.MainTabPage.PerformLayout()
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.ListContextMenu.ResumeLayout(False)
        Me.TreeContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
