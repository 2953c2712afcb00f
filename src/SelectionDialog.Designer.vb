Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectionDialog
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
  Public HelpToolTip As System.Windows.Forms.ToolTip
  Public WithEvents SelectTimeButton As System.Windows.Forms.Button
  Public WithEvents SelectBitRateButton As System.Windows.Forms.Button
  Public WithEvents SelectSampleRateButton As System.Windows.Forms.Button
  Public WithEvents TimeBitRateFrame As System.Windows.Forms.GroupBox
  Public WithEvents SelectAllButOneOption As System.Windows.Forms.RadioButton
  Public WithEvents SelectionOptionsFrame As System.Windows.Forms.GroupBox
  Public WithEvents SelectPatternButton As System.Windows.Forms.Button
  Public WithEvents PatternComboBox As System.Windows.Forms.ComboBox
  Public WithEvents ColumnComboBox As System.Windows.Forms.ComboBox
  Public WithEvents ColumnLabel As System.Windows.Forms.Label
  Public WithEvents PatternLabel As System.Windows.Forms.Label
  Public WithEvents HintLabel As System.Windows.Forms.Label
  Public WithEvents PatternFrame As System.Windows.Forms.GroupBox
  Public WithEvents CloseButton As System.Windows.Forms.Button
  Public WithEvents TitleLabel As System.Windows.Forms.Label
  Public WithEvents IconPictureBox As System.Windows.Forms.PictureBox
  Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
  Friend WithEvents SelectionTab As System.Windows.Forms.TabPage
  Friend WithEvents TimeAndRateTab As System.Windows.Forms.TabPage
  Friend WithEvents PatternTab As System.Windows.Forms.TabPage
  Friend WithEvents SelectedRowsOnlyCheckBox As System.Windows.Forms.CheckBox
  Friend WithEvents HeaderFrame As System.Windows.Forms.GroupBox
  Public WithEvents ScopeFrame As System.Windows.Forms.GroupBox
  Public WithEvents ScopeAllOption As System.Windows.Forms.RadioButton
  Public WithEvents ScopeSelectedOption As System.Windows.Forms.RadioButton
  Public WithEvents ScopeActionButton As System.Windows.Forms.Button
  Public WithEvents SecondScopeFrame As System.Windows.Forms.GroupBox
  Public WithEvents SecondScopeButton As System.Windows.Forms.Button
  Public WithEvents SecondScopeAllOption As System.Windows.Forms.RadioButton
  Public WithEvents SecondScopeOption As System.Windows.Forms.RadioButton
  Friend WithEvents RegExCheckBox As System.Windows.Forms.CheckBox
  Friend WithEvents ExactMatchCheckBox As System.Windows.Forms.CheckBox
  Public WithEvents UnselectPatternButton As System.Windows.Forms.Button
  Public WithEvents LongestNameOption As System.Windows.Forms.RadioButton
  Public WithEvents ShortestNameOption As System.Windows.Forms.RadioButton
  Public WithEvents NewestCreatedOption As System.Windows.Forms.RadioButton
  Public WithEvents OldestCreatedOption As System.Windows.Forms.RadioButton
  Public WithEvents NewestOption As System.Windows.Forms.RadioButton
  Public WithEvents OldestOption As System.Windows.Forms.RadioButton
  Public WithEvents LargestValueOption As System.Windows.Forms.RadioButton
  Public WithEvents SmallestValueOption As System.Windows.Forms.RadioButton
  Friend WithEvents ExtrasTab As System.Windows.Forms.TabPage
  Public WithEvents ExtrasFrame As System.Windows.Forms.GroupBox
  Public WithEvents CopyPathButton As System.Windows.Forms.Button
  Public WithEvents IncludeSubfoldersCheckBox As System.Windows.Forms.CheckBox
  Public WithEvents SelectMasterButton As System.Windows.Forms.Button
  Public WithEvents MasterPathComboBox As System.Windows.Forms.ComboBox
  Public WithEvents MasterPathLabel As System.Windows.Forms.Label
  Public WithEvents UnselectMasterButton As System.Windows.Forms.Button
  Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
  Public WithEvents SelectFolderButton As System.Windows.Forms.Button
  Friend WithEvents FileLengthLabel As System.Windows.Forms.Label
  Friend WithEvents FileSizeLabel As System.Windows.Forms.Label
  Friend WithEvents CreatedLabel As System.Windows.Forms.Label
  Friend WithEvents ModifiedLabel As System.Windows.Forms.Label
  Friend WithEvents GroupLabel As System.Windows.Forms.Label
  Friend WithEvents KeepSelectionCheckBox As System.Windows.Forms.CheckBox
  Friend WithEvents GenerateUnselectButton As System.Windows.Forms.Button
  Friend WithEvents GenerateSelectButton As System.Windows.Forms.Button
  Friend WithEvents UncheckButton As System.Windows.Forms.Button
  Friend WithEvents InvertSelectionButton As System.Windows.Forms.Button

  'NOTE: The following procedure is required by the Windows Form Designer
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectionDialog))
    Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.TimeBitRateFrame = New System.Windows.Forms.GroupBox()
    Me.SelectTimeButton = New System.Windows.Forms.Button()
    Me.SelectBitRateButton = New System.Windows.Forms.Button()
    Me.SelectSampleRateButton = New System.Windows.Forms.Button()
    Me.SelectionOptionsFrame = New System.Windows.Forms.GroupBox()
    Me.InvertSelectionButton = New System.Windows.Forms.Button()
    Me.UncheckButton = New System.Windows.Forms.Button()
    Me.KeepSelectionCheckBox = New System.Windows.Forms.CheckBox()
    Me.FileLengthLabel = New System.Windows.Forms.Label()
    Me.GenerateUnselectButton = New System.Windows.Forms.Button()
    Me.FileSizeLabel = New System.Windows.Forms.Label()
    Me.GenerateSelectButton = New System.Windows.Forms.Button()
    Me.CreatedLabel = New System.Windows.Forms.Label()
    Me.ModifiedLabel = New System.Windows.Forms.Label()
    Me.GroupLabel = New System.Windows.Forms.Label()
    Me.LongestNameOption = New System.Windows.Forms.RadioButton()
    Me.NewestCreatedOption = New System.Windows.Forms.RadioButton()
    Me.ShortestNameOption = New System.Windows.Forms.RadioButton()
    Me.LargestValueOption = New System.Windows.Forms.RadioButton()
    Me.NewestOption = New System.Windows.Forms.RadioButton()
    Me.SmallestValueOption = New System.Windows.Forms.RadioButton()
    Me.OldestCreatedOption = New System.Windows.Forms.RadioButton()
    Me.OldestOption = New System.Windows.Forms.RadioButton()
    Me.SelectAllButOneOption = New System.Windows.Forms.RadioButton()
    Me.PatternFrame = New System.Windows.Forms.GroupBox()
    Me.UnselectPatternButton = New System.Windows.Forms.Button()
    Me.RegExCheckBox = New System.Windows.Forms.CheckBox()
    Me.ExactMatchCheckBox = New System.Windows.Forms.CheckBox()
    Me.SelectPatternButton = New System.Windows.Forms.Button()
    Me.PatternComboBox = New System.Windows.Forms.ComboBox()
    Me.ColumnComboBox = New System.Windows.Forms.ComboBox()
    Me.HintLabel = New System.Windows.Forms.Label()
    Me.PatternLabel = New System.Windows.Forms.Label()
    Me.ColumnLabel = New System.Windows.Forms.Label()
    Me.CloseButton = New System.Windows.Forms.Button()
    Me.TitleLabel = New System.Windows.Forms.Label()
    Me.IconPictureBox = New System.Windows.Forms.PictureBox()
    Me.MainTabControl = New System.Windows.Forms.TabControl()
    Me.SelectionTab = New System.Windows.Forms.TabPage()
    Me.TimeAndRateTab = New System.Windows.Forms.TabPage()
    Me.PatternTab = New System.Windows.Forms.TabPage()
    Me.ExtrasTab = New System.Windows.Forms.TabPage()
    Me.ExtrasFrame = New System.Windows.Forms.GroupBox()
    Me.SelectFolderButton = New System.Windows.Forms.Button()
    Me.UnselectMasterButton = New System.Windows.Forms.Button()
    Me.CopyPathButton = New System.Windows.Forms.Button()
    Me.IncludeSubfoldersCheckBox = New System.Windows.Forms.CheckBox()
    Me.SelectMasterButton = New System.Windows.Forms.Button()
    Me.MasterPathComboBox = New System.Windows.Forms.ComboBox()
    Me.MasterPathLabel = New System.Windows.Forms.Label()
    Me.SelectedRowsOnlyCheckBox = New System.Windows.Forms.CheckBox()
    Me.HeaderFrame = New System.Windows.Forms.GroupBox()
    Me.ScopeFrame = New System.Windows.Forms.GroupBox()
    Me.ScopeAllOption = New System.Windows.Forms.RadioButton()
    Me.ScopeSelectedOption = New System.Windows.Forms.RadioButton()
    Me.ScopeActionButton = New System.Windows.Forms.Button()
    Me.SecondScopeFrame = New System.Windows.Forms.GroupBox()
    Me.SecondScopeButton = New System.Windows.Forms.Button()
    Me.SecondScopeAllOption = New System.Windows.Forms.RadioButton()
    Me.SecondScopeOption = New System.Windows.Forms.RadioButton()
    Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
    Me.TimeBitRateFrame.SuspendLayout()
    Me.SelectionOptionsFrame.SuspendLayout()
    Me.PatternFrame.SuspendLayout()
    CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainTabControl.SuspendLayout()
    Me.SelectionTab.SuspendLayout()
    Me.TimeAndRateTab.SuspendLayout()
    Me.PatternTab.SuspendLayout()
    Me.ExtrasTab.SuspendLayout()
    Me.ExtrasFrame.SuspendLayout()
    Me.HeaderFrame.SuspendLayout()
    Me.ScopeFrame.SuspendLayout()
    Me.SecondScopeFrame.SuspendLayout()
    Me.SuspendLayout()
    '
    'TimeBitRateFrame
    '
    Me.TimeBitRateFrame.BackColor = System.Drawing.Color.Transparent
    Me.TimeBitRateFrame.Controls.Add(Me.SelectTimeButton)
    Me.TimeBitRateFrame.Controls.Add(Me.SelectBitRateButton)
    Me.TimeBitRateFrame.Controls.Add(Me.SelectSampleRateButton)
    Me.TimeBitRateFrame.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TimeBitRateFrame.ForeColor = System.Drawing.Color.RoyalBlue
    Me.TimeBitRateFrame.Location = New System.Drawing.Point(6, 11)
    Me.TimeBitRateFrame.Name = ResourceStrings2.GetString(1441351140)
    Me.TimeBitRateFrame.Padding = New System.Windows.Forms.Padding(0)
    Me.TimeBitRateFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TimeBitRateFrame.Size = New System.Drawing.Size(387, 133)
    Me.TimeBitRateFrame.TabIndex = 27
    Me.TimeBitRateFrame.TabStop = False
    Me.TimeBitRateFrame.Text = ResourceStrings2.GetString(1441351163)
    '
    'SelectTimeButton
    '
    Me.SelectTimeButton.BackColor = System.Drawing.SystemColors.Control
    Me.SelectTimeButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SelectTimeButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectTimeButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SelectTimeButton.Location = New System.Drawing.Point(15, 92)
    Me.SelectTimeButton.Name = ResourceStrings2.GetString(1441351073)
    Me.SelectTimeButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectTimeButton.Size = New System.Drawing.Size(329, 25)
    Me.SelectTimeButton.TabIndex = 2
    Me.SelectTimeButton.Text = ResourceStrings2.GetString(1441351095)
    Me.SelectTimeButton.UseVisualStyleBackColor = True
    '
    'SelectBitRateButton
    '
    Me.SelectBitRateButton.BackColor = System.Drawing.SystemColors.Control
    Me.SelectBitRateButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SelectBitRateButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectBitRateButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SelectBitRateButton.Location = New System.Drawing.Point(15, 30)
    Me.SelectBitRateButton.Name = ResourceStrings2.GetString(1441350745)
    Me.SelectBitRateButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectBitRateButton.Size = New System.Drawing.Size(329, 25)
    Me.SelectBitRateButton.TabIndex = 0
    Me.SelectBitRateButton.Text = ResourceStrings2.GetString(1441350760)
    Me.SelectBitRateButton.UseVisualStyleBackColor = True
    '
    'SelectSampleRateButton
    '
    Me.SelectSampleRateButton.BackColor = System.Drawing.SystemColors.Control
    Me.SelectSampleRateButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SelectSampleRateButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectSampleRateButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SelectSampleRateButton.Location = New System.Drawing.Point(15, 61)
    Me.SelectSampleRateButton.Name = ResourceStrings2.GetString(1441350668)
    Me.SelectSampleRateButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectSampleRateButton.Size = New System.Drawing.Size(329, 25)
    Me.SelectSampleRateButton.TabIndex = 1
    Me.SelectSampleRateButton.Text = ResourceStrings2.GetString(1441350686)
    Me.SelectSampleRateButton.UseVisualStyleBackColor = True
    '
    'SelectionOptionsFrame
    '
    Me.SelectionOptionsFrame.BackColor = System.Drawing.Color.Transparent
    Me.SelectionOptionsFrame.Controls.Add(Me.InvertSelectionButton)
    Me.SelectionOptionsFrame.Controls.Add(Me.UncheckButton)
    Me.SelectionOptionsFrame.Controls.Add(Me.KeepSelectionCheckBox)
    Me.SelectionOptionsFrame.Controls.Add(Me.FileLengthLabel)
    Me.SelectionOptionsFrame.Controls.Add(Me.GenerateUnselectButton)
    Me.SelectionOptionsFrame.Controls.Add(Me.FileSizeLabel)
    Me.SelectionOptionsFrame.Controls.Add(Me.GenerateSelectButton)
    Me.SelectionOptionsFrame.Controls.Add(Me.CreatedLabel)
    Me.SelectionOptionsFrame.Controls.Add(Me.ModifiedLabel)
    Me.SelectionOptionsFrame.Controls.Add(Me.GroupLabel)
    Me.SelectionOptionsFrame.Controls.Add(Me.LongestNameOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.NewestCreatedOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.ShortestNameOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.LargestValueOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.NewestOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.SmallestValueOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.OldestCreatedOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.OldestOption)
    Me.SelectionOptionsFrame.Controls.Add(Me.SelectAllButOneOption)
    Me.SelectionOptionsFrame.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectionOptionsFrame.ForeColor = System.Drawing.Color.RoyalBlue
    Me.SelectionOptionsFrame.Location = New System.Drawing.Point(22, 11)
    Me.SelectionOptionsFrame.Name = ResourceStrings2.GetString(1441341905)
    Me.SelectionOptionsFrame.Padding = New System.Windows.Forms.Padding(0)
    Me.SelectionOptionsFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectionOptionsFrame.Size = New System.Drawing.Size(624, 347)
    Me.SelectionOptionsFrame.TabIndex = 0
    Me.SelectionOptionsFrame.TabStop = False
    '
    'InvertSelectionButton
    '
    Me.InvertSelectionButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.InvertSelectionButton.Location = New System.Drawing.Point(359, 229)
    Me.InvertSelectionButton.Name = ResourceStrings2.GetString(1441350719)
    Me.InvertSelectionButton.Size = New System.Drawing.Size(159, 31)
    Me.InvertSelectionButton.TabIndex = 7
    Me.InvertSelectionButton.Text = ResourceStrings2.GetString(1441350706)
    Me.InvertSelectionButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.InvertSelectionButton.UseVisualStyleBackColor = True
    '
    'UncheckButton
    '
    Me.UncheckButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UncheckButton.Location = New System.Drawing.Point(359, 192)
    Me.UncheckButton.Name = ResourceStrings2.GetString(1441350849)
    Me.UncheckButton.Size = New System.Drawing.Size(159, 31)
    Me.UncheckButton.TabIndex = 6
    Me.UncheckButton.Text = ResourceStrings2.GetString(1441350871)
    Me.UncheckButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.UncheckButton.UseVisualStyleBackColor = True
    '
    'KeepSelectionCheckBox
    '
    Me.KeepSelectionCheckBox.AutoSize = True
    Me.KeepSelectionCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
    Me.KeepSelectionCheckBox.Location = New System.Drawing.Point(357, 130)
    Me.KeepSelectionCheckBox.Name = ResourceStrings2.GetString(1441350886)
    Me.KeepSelectionCheckBox.Size = New System.Drawing.Size(193, 18)
    Me.KeepSelectionCheckBox.TabIndex = 5
    Me.KeepSelectionCheckBox.Text = ResourceStrings2.GetString(1441350896)
    Me.KeepSelectionCheckBox.UseVisualStyleBackColor = True
    '
    'FileLengthLabel
    '
    Me.FileLengthLabel.AutoSize = True
    Me.FileLengthLabel.Location = New System.Drawing.Point(11, 249)
    Me.FileLengthLabel.Name = ResourceStrings2.GetString(1441350825)
    Me.FileLengthLabel.Size = New System.Drawing.Size(23, 14)
    Me.FileLengthLabel.TabIndex = 0
    Me.FileLengthLabel.Text = ResourceStrings2.GetString(1441350837)
    '
    'GenerateUnselectButton
    '
    Me.GenerateUnselectButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GenerateUnselectButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GenerateUnselectButton.Location = New System.Drawing.Point(357, 92)
    Me.GenerateUnselectButton.Name = ResourceStrings2.GetString(1441351503)
    Me.GenerateUnselectButton.Size = New System.Drawing.Size(134, 29)
    Me.GenerateUnselectButton.TabIndex = 4
    Me.GenerateUnselectButton.Text = ResourceStrings2.GetString(1441351513)
    Me.GenerateUnselectButton.UseVisualStyleBackColor = True
    '
    'FileSizeLabel
    '
    Me.FileSizeLabel.AutoSize = True
    Me.FileSizeLabel.Location = New System.Drawing.Point(11, 190)
    Me.FileSizeLabel.Name = ResourceStrings2.GetString(1441351534)
    Me.FileSizeLabel.Size = New System.Drawing.Size(23, 14)
    Me.FileSizeLabel.TabIndex = 16
    Me.FileSizeLabel.Text = ResourceStrings2.GetString(1441350837)
    '
    'GenerateSelectButton
    '
    Me.GenerateSelectButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GenerateSelectButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GenerateSelectButton.Location = New System.Drawing.Point(357, 58)
    Me.GenerateSelectButton.Name = ResourceStrings2.GetString(1441351547)
    Me.GenerateSelectButton.Size = New System.Drawing.Size(134, 29)
    Me.GenerateSelectButton.TabIndex = 3
    Me.GenerateSelectButton.Text = ResourceStrings2.GetString(1441333360)
    Me.GenerateSelectButton.UseVisualStyleBackColor = True
    '
    'CreatedLabel
    '
    Me.CreatedLabel.AutoSize = True
    Me.CreatedLabel.Location = New System.Drawing.Point(11, 128)
    Me.CreatedLabel.Name = ResourceStrings2.GetString(1441351435)
    Me.CreatedLabel.Size = New System.Drawing.Size(23, 14)
    Me.CreatedLabel.TabIndex = 13
    Me.CreatedLabel.Text = ResourceStrings2.GetString(1441350837)
    '
    'ModifiedLabel
    '
    Me.ModifiedLabel.AutoSize = True
    Me.ModifiedLabel.Location = New System.Drawing.Point(11, 65)
    Me.ModifiedLabel.Name = ResourceStrings2.GetString(1441351448)
    Me.ModifiedLabel.Size = New System.Drawing.Size(23, 14)
    Me.ModifiedLabel.TabIndex = 10
    Me.ModifiedLabel.Text = ResourceStrings2.GetString(1441350837)
    '
    'GroupLabel
    '
    Me.GroupLabel.AutoSize = True
    Me.GroupLabel.Location = New System.Drawing.Point(11, 21)
    Me.GroupLabel.Name = ResourceStrings2.GetString(1441351464)
    Me.GroupLabel.Size = New System.Drawing.Size(23, 14)
    Me.GroupLabel.TabIndex = 8
    Me.GroupLabel.Text = ResourceStrings2.GetString(1441350837)
    '
    'LongestNameOption
    '
    Me.LongestNameOption.BackColor = System.Drawing.Color.Transparent
    Me.LongestNameOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.LongestNameOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LongestNameOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LongestNameOption.Location = New System.Drawing.Point(14, 290)
    Me.LongestNameOption.Name = ResourceStrings2.GetString(1441351480)
    Me.LongestNameOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LongestNameOption.Size = New System.Drawing.Size(337, 17)
    Me.LongestNameOption.TabIndex = 2
    Me.LongestNameOption.Text = ResourceStrings2.GetString(1441351622)
    Me.LongestNameOption.UseVisualStyleBackColor = False
    '
    'NewestCreatedOption
    '
    Me.NewestCreatedOption.BackColor = System.Drawing.Color.Transparent
    Me.NewestCreatedOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.NewestCreatedOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NewestCreatedOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.NewestCreatedOption.Location = New System.Drawing.Point(14, 167)
    Me.NewestCreatedOption.Name = ResourceStrings2.GetString(1441351669)
    Me.NewestCreatedOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.NewestCreatedOption.Size = New System.Drawing.Size(337, 17)
    Me.NewestCreatedOption.TabIndex = 15
    Me.NewestCreatedOption.Text = ResourceStrings2.GetString(1441351559)
    Me.NewestCreatedOption.UseVisualStyleBackColor = False
    '
    'ShortestNameOption
    '
    Me.ShortestNameOption.BackColor = System.Drawing.Color.Transparent
    Me.ShortestNameOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.ShortestNameOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ShortestNameOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ShortestNameOption.Location = New System.Drawing.Point(14, 268)
    Me.ShortestNameOption.Name = ResourceStrings2.GetString(1441351615)
    Me.ShortestNameOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShortestNameOption.Size = New System.Drawing.Size(337, 17)
    Me.ShortestNameOption.TabIndex = 1
    Me.ShortestNameOption.Text = ResourceStrings2.GetString(1441351236)
    Me.ShortestNameOption.UseVisualStyleBackColor = False
    '
    'LargestValueOption
    '
    Me.LargestValueOption.BackColor = System.Drawing.Color.Transparent
    Me.LargestValueOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.LargestValueOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LargestValueOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LargestValueOption.Location = New System.Drawing.Point(14, 228)
    Me.LargestValueOption.Name = ResourceStrings2.GetString(1441351290)
    Me.LargestValueOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LargestValueOption.Size = New System.Drawing.Size(305, 18)
    Me.LargestValueOption.TabIndex = 18
    Me.LargestValueOption.Text = ResourceStrings2.GetString(1441351174)
    Me.LargestValueOption.UseVisualStyleBackColor = False
    '
    'NewestOption
    '
    Me.NewestOption.BackColor = System.Drawing.Color.Transparent
    Me.NewestOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.NewestOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NewestOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.NewestOption.Location = New System.Drawing.Point(14, 104)
    Me.NewestOption.Name = ResourceStrings2.GetString(1441351225)
    Me.NewestOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.NewestOption.Size = New System.Drawing.Size(337, 17)
    Me.NewestOption.TabIndex = 12
    Me.NewestOption.Text = ResourceStrings2.GetString(1441351559)
    Me.NewestOption.UseVisualStyleBackColor = False
    '
    'SmallestValueOption
    '
    Me.SmallestValueOption.BackColor = System.Drawing.Color.Transparent
    Me.SmallestValueOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.SmallestValueOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SmallestValueOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SmallestValueOption.Location = New System.Drawing.Point(14, 207)
    Me.SmallestValueOption.Name = ResourceStrings2.GetString(1441351369)
    Me.SmallestValueOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SmallestValueOption.Size = New System.Drawing.Size(337, 17)
    Me.SmallestValueOption.TabIndex = 17
    Me.SmallestValueOption.Text = ResourceStrings2.GetString(1441351380)
    Me.SmallestValueOption.UseVisualStyleBackColor = False
    '
    'OldestCreatedOption
    '
    Me.OldestCreatedOption.BackColor = System.Drawing.Color.Transparent
    Me.OldestCreatedOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.OldestCreatedOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OldestCreatedOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.OldestCreatedOption.Location = New System.Drawing.Point(14, 145)
    Me.OldestCreatedOption.Name = ResourceStrings2.GetString(1441351310)
    Me.OldestCreatedOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.OldestCreatedOption.Size = New System.Drawing.Size(337, 17)
    Me.OldestCreatedOption.TabIndex = 14
    Me.OldestCreatedOption.Text = ResourceStrings2.GetString(1441351320)
    Me.OldestCreatedOption.UseVisualStyleBackColor = False
    '
    'OldestOption
    '
    Me.OldestOption.BackColor = System.Drawing.Color.Transparent
    Me.OldestOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.OldestOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OldestOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.OldestOption.Location = New System.Drawing.Point(14, 82)
    Me.OldestOption.Name = ResourceStrings2.GetString(1441351344)
    Me.OldestOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.OldestOption.Size = New System.Drawing.Size(337, 17)
    Me.OldestOption.TabIndex = 11
    Me.OldestOption.Text = ResourceStrings2.GetString(1441351320)
    Me.OldestOption.UseVisualStyleBackColor = False
    '
    'SelectAllButOneOption
    '
    Me.SelectAllButOneOption.BackColor = System.Drawing.Color.Transparent
    Me.SelectAllButOneOption.Checked = True
    Me.SelectAllButOneOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.SelectAllButOneOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectAllButOneOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SelectAllButOneOption.Location = New System.Drawing.Point(14, 38)
    Me.SelectAllButOneOption.Name = ResourceStrings2.GetString(1441349952)
    Me.SelectAllButOneOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectAllButOneOption.Size = New System.Drawing.Size(341, 17)
    Me.SelectAllButOneOption.TabIndex = 9
    Me.SelectAllButOneOption.TabStop = True
    Me.SelectAllButOneOption.Text = ResourceStrings2.GetString(1441349997)
    Me.SelectAllButOneOption.UseVisualStyleBackColor = False
    '
    'PatternFrame
    '
    Me.PatternFrame.BackColor = System.Drawing.Color.Transparent
    Me.PatternFrame.Controls.Add(Me.UnselectPatternButton)
    Me.PatternFrame.Controls.Add(Me.RegExCheckBox)
    Me.PatternFrame.Controls.Add(Me.ExactMatchCheckBox)
    Me.PatternFrame.Controls.Add(Me.SelectPatternButton)
    Me.PatternFrame.Controls.Add(Me.PatternComboBox)
    Me.PatternFrame.Controls.Add(Me.ColumnComboBox)
    Me.PatternFrame.Controls.Add(Me.HintLabel)
    Me.PatternFrame.Controls.Add(Me.PatternLabel)
    Me.PatternFrame.Controls.Add(Me.ColumnLabel)
    Me.PatternFrame.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PatternFrame.ForeColor = System.Drawing.Color.RoyalBlue
    Me.PatternFrame.Location = New System.Drawing.Point(6, 11)
    Me.PatternFrame.Name = ResourceStrings2.GetString(1441349889)
    Me.PatternFrame.Padding = New System.Windows.Forms.Padding(0)
    Me.PatternFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.PatternFrame.Size = New System.Drawing.Size(660, 154)
    Me.PatternFrame.TabIndex = 24
    Me.PatternFrame.TabStop = False
    Me.PatternFrame.Text = ResourceStrings2.GetString(1441349935)
    '
    'UnselectPatternButton
    '
    Me.UnselectPatternButton.BackColor = System.Drawing.SystemColors.Control
    Me.UnselectPatternButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.UnselectPatternButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UnselectPatternButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UnselectPatternButton.Location = New System.Drawing.Point(250, 113)
    Me.UnselectPatternButton.Name = ResourceStrings2.GetString(1441349943)
    Me.UnselectPatternButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UnselectPatternButton.Size = New System.Drawing.Size(109, 25)
    Me.UnselectPatternButton.TabIndex = 38
    Me.UnselectPatternButton.Text = ResourceStrings2.GetString(1441351513)
    Me.UnselectPatternButton.UseVisualStyleBackColor = True
    '
    'RegExCheckBox
    '
    Me.RegExCheckBox.AutoSize = True
    Me.RegExCheckBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RegExCheckBox.Location = New System.Drawing.Point(480, 63)
    Me.RegExCheckBox.Name = ResourceStrings2.GetString(1441350110)
    Me.RegExCheckBox.Size = New System.Drawing.Size(148, 18)
    Me.RegExCheckBox.TabIndex = 37
    Me.RegExCheckBox.Text = ResourceStrings2.GetString(1441350127)
    Me.RegExCheckBox.UseVisualStyleBackColor = True
    '
    'ExactMatchCheckBox
    '
    Me.ExactMatchCheckBox.AutoSize = True
    Me.ExactMatchCheckBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ExactMatchCheckBox.Location = New System.Drawing.Point(480, 39)
    Me.ExactMatchCheckBox.Name = ResourceStrings2.GetString(1441350029)
    Me.ExactMatchCheckBox.Size = New System.Drawing.Size(126, 18)
    Me.ExactMatchCheckBox.TabIndex = 36
    Me.ExactMatchCheckBox.Text = ResourceStrings2.GetString(1441350018)
    Me.ExactMatchCheckBox.UseVisualStyleBackColor = True
    '
    'SelectPatternButton
    '
    Me.SelectPatternButton.BackColor = System.Drawing.SystemColors.Control
    Me.SelectPatternButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SelectPatternButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectPatternButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SelectPatternButton.Location = New System.Drawing.Point(111, 113)
    Me.SelectPatternButton.Name = ResourceStrings2.GetString(1441350053)
    Me.SelectPatternButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectPatternButton.Size = New System.Drawing.Size(109, 25)
    Me.SelectPatternButton.TabIndex = 15
    Me.SelectPatternButton.Text = ResourceStrings2.GetString(1441333360)
    Me.SelectPatternButton.UseVisualStyleBackColor = True
    '
    'PatternComboBox
    '
    Me.PatternComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.PatternComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.PatternComboBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PatternComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.PatternComboBox.Location = New System.Drawing.Point(111, 59)
    Me.PatternComboBox.Name = ResourceStrings2.GetString(1441350074)
    Me.PatternComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.PatternComboBox.Size = New System.Drawing.Size(335, 22)
    Me.PatternComboBox.TabIndex = 14
    '
    'ColumnComboBox
    '
    Me.ColumnComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.ColumnComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.ColumnComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ColumnComboBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ColumnComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.ColumnComboBox.Location = New System.Drawing.Point(111, 27)
    Me.ColumnComboBox.Name = ResourceStrings2.GetString(1441349697)
    Me.ColumnComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ColumnComboBox.Size = New System.Drawing.Size(177, 22)
    Me.ColumnComboBox.TabIndex = 12
    '
    'HintLabel
    '
    Me.HintLabel.BackColor = System.Drawing.Color.Transparent
    Me.HintLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.HintLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(128, 128, 128)
    Me.HintLabel.Location = New System.Drawing.Point(108, 84)
    Me.HintLabel.Name = ResourceStrings2.GetString(1441349712)
    Me.HintLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.HintLabel.Size = New System.Drawing.Size(338, 17)
    Me.HintLabel.TabIndex = 33
    Me.HintLabel.Text = ResourceStrings2.GetString(1441349735)
    '
    'PatternLabel
    '
    Me.PatternLabel.BackColor = System.Drawing.Color.Transparent
    Me.PatternLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.PatternLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PatternLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.PatternLabel.Location = New System.Drawing.Point(11, 59)
    Me.PatternLabel.Name = ResourceStrings2.GetString(1441340315)
    Me.PatternLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.PatternLabel.Size = New System.Drawing.Size(97, 17)
    Me.PatternLabel.TabIndex = 34
    Me.PatternLabel.Text = ResourceStrings2.GetString(1441349664)
    Me.PatternLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'ColumnLabel
    '
    Me.ColumnLabel.BackColor = System.Drawing.Color.Transparent
    Me.ColumnLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.ColumnLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ColumnLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ColumnLabel.Location = New System.Drawing.Point(7, 30)
    Me.ColumnLabel.Name = ResourceStrings2.GetString(1441333828)
    Me.ColumnLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ColumnLabel.Size = New System.Drawing.Size(101, 17)
    Me.ColumnLabel.TabIndex = 35
    Me.ColumnLabel.Text = ResourceStrings2.GetString(1441349681)
    Me.ColumnLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'CloseButton
    '
    Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
    Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.CloseButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CloseButton.Location = New System.Drawing.Point(315, 477)
    Me.CloseButton.Name = ResourceStrings2.GetString(1441341937)
    Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CloseButton.Size = New System.Drawing.Size(177, 33)
    Me.CloseButton.TabIndex = 21
    Me.CloseButton.Text = ResourceStrings2.GetString(1441349826)
    Me.CloseButton.UseVisualStyleBackColor = True
    '
    'TitleLabel
    '
    Me.TitleLabel.AutoSize = True
    Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
    Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.TitleLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TitleLabel.ForeColor = System.Drawing.Color.MidnightBlue
    Me.TitleLabel.Location = New System.Drawing.Point(34, 13)
    Me.TitleLabel.Name = ResourceStrings2.GetString(1441341541)
    Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TitleLabel.Size = New System.Drawing.Size(93, 14)
    Me.TitleLabel.TabIndex = 25
    Me.TitleLabel.Text = ResourceStrings2.GetString(1441349841)
    '
    'IconPictureBox
    '
    Me.IconPictureBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.IconPictureBox.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441341509)), System.Drawing.Image)
    Me.IconPictureBox.Location = New System.Drawing.Point(6, 13)
    Me.IconPictureBox.Name = ResourceStrings2.GetString(1441341526)
    Me.IconPictureBox.Size = New System.Drawing.Size(16, 16)
    Me.IconPictureBox.TabIndex = 37
    Me.IconPictureBox.TabStop = False
    '
    'MainTabControl
    '
    Me.MainTabControl.Controls.Add(Me.SelectionTab)
    Me.MainTabControl.Controls.Add(Me.TimeAndRateTab)
    Me.MainTabControl.Controls.Add(Me.PatternTab)
    Me.MainTabControl.Controls.Add(Me.ExtrasTab)
    Me.MainTabControl.Location = New System.Drawing.Point(12, 45)
    Me.MainTabControl.Name = ResourceStrings2.GetString(1441340196)
    Me.MainTabControl.SelectedIndex = 0
    Me.MainTabControl.Size = New System.Drawing.Size(691, 416)
    Me.MainTabControl.TabIndex = 38
    '
    'SelectionTab
    '
    Me.SelectionTab.Controls.Add(Me.SelectionOptionsFrame)
    Me.SelectionTab.Location = New System.Drawing.Point(4, 23)
    Me.SelectionTab.Name = ResourceStrings2.GetString(1441349881)
    Me.SelectionTab.Padding = New System.Windows.Forms.Padding(3)
    Me.SelectionTab.Size = New System.Drawing.Size(683, 389)
    Me.SelectionTab.TabIndex = 0
    Me.SelectionTab.Text = ResourceStrings2.GetString(1441349774)
    Me.SelectionTab.UseVisualStyleBackColor = True
    '
    'TimeAndRateTab
    '
    Me.TimeAndRateTab.Controls.Add(Me.TimeBitRateFrame)
    Me.TimeAndRateTab.Location = New System.Drawing.Point(4, 23)
    Me.TimeAndRateTab.Name = ResourceStrings2.GetString(1441349777)
    Me.TimeAndRateTab.Padding = New System.Windows.Forms.Padding(3)
    Me.TimeAndRateTab.Size = New System.Drawing.Size(683, 389)
    Me.TimeAndRateTab.TabIndex = 2
    Me.TimeAndRateTab.Text = ResourceStrings2.GetString(1441349798)
    Me.TimeAndRateTab.UseVisualStyleBackColor = True
    '
    'PatternTab
    '
    Me.PatternTab.Controls.Add(Me.PatternFrame)
    Me.PatternTab.Location = New System.Drawing.Point(4, 23)
    Me.PatternTab.Name = ResourceStrings2.GetString(1441350465)
    Me.PatternTab.Padding = New System.Windows.Forms.Padding(3)
    Me.PatternTab.Size = New System.Drawing.Size(683, 389)
    Me.PatternTab.TabIndex = 3
    Me.PatternTab.Text = ResourceStrings2.GetString(1441350486)
    Me.PatternTab.UseVisualStyleBackColor = True
    '
    'ExtrasTab
    '
    Me.ExtrasTab.Controls.Add(Me.ExtrasFrame)
    Me.ExtrasTab.Location = New System.Drawing.Point(4, 23)
    Me.ExtrasTab.Name = ResourceStrings2.GetString(1441350516)
    Me.ExtrasTab.Padding = New System.Windows.Forms.Padding(3)
    Me.ExtrasTab.Size = New System.Drawing.Size(683, 389)
    Me.ExtrasTab.TabIndex = 4
    Me.ExtrasTab.Text = ResourceStrings2.GetString(1441350405)
    Me.ExtrasTab.UseVisualStyleBackColor = True
    '
    'ExtrasFrame
    '
    Me.ExtrasFrame.BackColor = System.Drawing.Color.Transparent
    Me.ExtrasFrame.Controls.Add(Me.SelectFolderButton)
    Me.ExtrasFrame.Controls.Add(Me.UnselectMasterButton)
    Me.ExtrasFrame.Controls.Add(Me.CopyPathButton)
    Me.ExtrasFrame.Controls.Add(Me.IncludeSubfoldersCheckBox)
    Me.ExtrasFrame.Controls.Add(Me.SelectMasterButton)
    Me.ExtrasFrame.Controls.Add(Me.MasterPathComboBox)
    Me.ExtrasFrame.Controls.Add(Me.MasterPathLabel)
    Me.ExtrasFrame.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ExtrasFrame.ForeColor = System.Drawing.Color.RoyalBlue
    Me.ExtrasFrame.Location = New System.Drawing.Point(16, 24)
    Me.ExtrasFrame.Name = ResourceStrings2.GetString(1441350444)
    Me.ExtrasFrame.Padding = New System.Windows.Forms.Padding(0)
    Me.ExtrasFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ExtrasFrame.Size = New System.Drawing.Size(585, 214)
    Me.ExtrasFrame.TabIndex = 37
    Me.ExtrasFrame.TabStop = False
    Me.ExtrasFrame.Text = ResourceStrings2.GetString(1441350435)
    '
    'SelectFolderButton
    '
    Me.SelectFolderButton.BackColor = System.Drawing.Color.Transparent
    Me.SelectFolderButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SelectFolderButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectFolderButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SelectFolderButton.Location = New System.Drawing.Point(91, 88)
    Me.SelectFolderButton.Name = ResourceStrings2.GetString(1441340047)
    Me.SelectFolderButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectFolderButton.Size = New System.Drawing.Size(36, 25)
    Me.SelectFolderButton.TabIndex = 40
    Me.SelectFolderButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.SelectFolderButton.UseVisualStyleBackColor = False
    '
    'UnselectMasterButton
    '
    Me.UnselectMasterButton.BackColor = System.Drawing.SystemColors.Control
    Me.UnselectMasterButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.UnselectMasterButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UnselectMasterButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UnselectMasterButton.Location = New System.Drawing.Point(219, 151)
    Me.UnselectMasterButton.Name = ResourceStrings2.GetString(1441350599)
    Me.UnselectMasterButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UnselectMasterButton.Size = New System.Drawing.Size(128, 26)
    Me.UnselectMasterButton.TabIndex = 39
    Me.UnselectMasterButton.Text = ResourceStrings2.GetString(1441351513)
    Me.UnselectMasterButton.UseVisualStyleBackColor = True
    Me.UnselectMasterButton.Visible = False
    '
    'CopyPathButton
    '
    Me.CopyPathButton.BackColor = System.Drawing.SystemColors.Control
    Me.CopyPathButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.CopyPathButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CopyPathButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CopyPathButton.Location = New System.Drawing.Point(44, 88)
    Me.CopyPathButton.Name = ResourceStrings2.GetString(1441350609)
    Me.CopyPathButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CopyPathButton.Size = New System.Drawing.Size(41, 25)
    Me.CopyPathButton.TabIndex = 16
    Me.CopyPathButton.Text = ResourceStrings2.GetString(1441344860)
    Me.CopyPathButton.UseVisualStyleBackColor = True
    '
    'IncludeSubfoldersCheckBox
    '
    Me.IncludeSubfoldersCheckBox.AutoSize = True
    Me.IncludeSubfoldersCheckBox.BackColor = System.Drawing.Color.Transparent
    Me.IncludeSubfoldersCheckBox.Checked = True
    Me.IncludeSubfoldersCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
    Me.IncludeSubfoldersCheckBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.IncludeSubfoldersCheckBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.IncludeSubfoldersCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IncludeSubfoldersCheckBox.Location = New System.Drawing.Point(44, 128)
    Me.IncludeSubfoldersCheckBox.Name = ResourceStrings2.GetString(1441350627)
    Me.IncludeSubfoldersCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IncludeSubfoldersCheckBox.Size = New System.Drawing.Size(189, 18)
    Me.IncludeSubfoldersCheckBox.TabIndex = 18
    Me.IncludeSubfoldersCheckBox.Text = ResourceStrings2.GetString(1441350643)
    Me.IncludeSubfoldersCheckBox.UseVisualStyleBackColor = False
    '
    'SelectMasterButton
    '
    Me.SelectMasterButton.BackColor = System.Drawing.SystemColors.Control
    Me.SelectMasterButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SelectMasterButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectMasterButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SelectMasterButton.Location = New System.Drawing.Point(44, 151)
    Me.SelectMasterButton.Name = ResourceStrings2.GetString(1441350571)
    Me.SelectMasterButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SelectMasterButton.Size = New System.Drawing.Size(128, 26)
    Me.SelectMasterButton.TabIndex = 19
    Me.SelectMasterButton.Text = ResourceStrings2.GetString(1441333360)
    Me.SelectMasterButton.UseVisualStyleBackColor = True
    '
    'MasterPathComboBox
    '
    Me.MasterPathComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.MasterPathComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.MasterPathComboBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MasterPathComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.MasterPathComboBox.Location = New System.Drawing.Point(44, 60)
    Me.MasterPathComboBox.Name = ResourceStrings2.GetString(1441350587)
    Me.MasterPathComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.MasterPathComboBox.Size = New System.Drawing.Size(525, 22)
    Me.MasterPathComboBox.TabIndex = 17
    '
    'MasterPathLabel
    '
    Me.MasterPathLabel.AutoSize = True
    Me.MasterPathLabel.BackColor = System.Drawing.Color.Transparent
    Me.MasterPathLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.MasterPathLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MasterPathLabel.ForeColor = System.Drawing.Color.Black
    Me.MasterPathLabel.Location = New System.Drawing.Point(14, 27)
    Me.MasterPathLabel.Name = ResourceStrings2.GetString(1441350215)
    Me.MasterPathLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.MasterPathLabel.Size = New System.Drawing.Size(417, 14)
    Me.MasterPathLabel.TabIndex = 38
    Me.MasterPathLabel.Text = ResourceStrings2.GetString(1441350234)
    '
    'SelectedRowsOnlyCheckBox
    '
    Me.SelectedRowsOnlyCheckBox.AutoSize = True
    Me.SelectedRowsOnlyCheckBox.Location = New System.Drawing.Point(59, 485)
    Me.SelectedRowsOnlyCheckBox.Name = ResourceStrings2.GetString(1441350202)
    Me.SelectedRowsOnlyCheckBox.Size = New System.Drawing.Size(208, 18)
    Me.SelectedRowsOnlyCheckBox.TabIndex = 39
    Me.SelectedRowsOnlyCheckBox.Text = ResourceStrings2.GetString(1441350337)
    Me.SelectedRowsOnlyCheckBox.UseVisualStyleBackColor = True
    '
    'HeaderFrame
    '
    Me.HeaderFrame.Controls.Add(Me.TitleLabel)
    Me.HeaderFrame.Controls.Add(Me.IconPictureBox)
    Me.HeaderFrame.Location = New System.Drawing.Point(12, 7)
    Me.HeaderFrame.Name = ResourceStrings2.GetString(1441333744)
    Me.HeaderFrame.Size = New System.Drawing.Size(709, 32)
    Me.HeaderFrame.TabIndex = 40
    Me.HeaderFrame.TabStop = False
    '
    'ScopeFrame
    '
    Me.ScopeFrame.BackColor = System.Drawing.Color.Transparent
    Me.ScopeFrame.Controls.Add(Me.ScopeAllOption)
    Me.ScopeFrame.Controls.Add(Me.ScopeSelectedOption)
    Me.ScopeFrame.Controls.Add(Me.ScopeActionButton)
    Me.ScopeFrame.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ScopeFrame.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ScopeFrame.Location = New System.Drawing.Point(6, 16)
    Me.ScopeFrame.Name = ResourceStrings2.GetString(1441334870)
    Me.ScopeFrame.Padding = New System.Windows.Forms.Padding(0)
    Me.ScopeFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ScopeFrame.Size = New System.Drawing.Size(335, 95)
    Me.ScopeFrame.TabIndex = 22
    Me.ScopeFrame.TabStop = False
    Me.ScopeFrame.Text = ResourceStrings2.GetString(1441350394)
    '
    'ScopeAllOption
    '
    Me.ScopeAllOption.BackColor = System.Drawing.Color.Transparent
    Me.ScopeAllOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.ScopeAllOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ScopeAllOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ScopeAllOption.Location = New System.Drawing.Point(17, 38)
    Me.ScopeAllOption.Name = ResourceStrings2.GetString(1441350314)
    Me.ScopeAllOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ScopeAllOption.Size = New System.Drawing.Size(337, 17)
    Me.ScopeAllOption.TabIndex = 4
    Me.ScopeAllOption.TabStop = True
    Me.ScopeAllOption.Text = ResourceStrings2.GetString(1441351559)
    Me.ScopeAllOption.UseVisualStyleBackColor = False
    '
    'ScopeSelectedOption
    '
    Me.ScopeSelectedOption.BackColor = System.Drawing.Color.Transparent
    Me.ScopeSelectedOption.Checked = True
    Me.ScopeSelectedOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.ScopeSelectedOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ScopeSelectedOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ScopeSelectedOption.Location = New System.Drawing.Point(17, 16)
    Me.ScopeSelectedOption.Name = ResourceStrings2.GetString(1441350327)
    Me.ScopeSelectedOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ScopeSelectedOption.Size = New System.Drawing.Size(337, 17)
    Me.ScopeSelectedOption.TabIndex = 3
    Me.ScopeSelectedOption.TabStop = True
    Me.ScopeSelectedOption.Text = ResourceStrings2.GetString(1441351320)
    Me.ScopeSelectedOption.UseVisualStyleBackColor = False
    '
    'ScopeActionButton
    '
    Me.ScopeActionButton.BackColor = System.Drawing.SystemColors.Control
    Me.ScopeActionButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.ScopeActionButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ScopeActionButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ScopeActionButton.Location = New System.Drawing.Point(20, 61)
    Me.ScopeActionButton.Name = ResourceStrings2.GetString(1441353024)
    Me.ScopeActionButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ScopeActionButton.Size = New System.Drawing.Size(133, 30)
    Me.ScopeActionButton.TabIndex = 5
    Me.ScopeActionButton.Text = ResourceStrings2.GetString(1441353046)
    Me.ScopeActionButton.UseVisualStyleBackColor = True
    '
    'SecondScopeFrame
    '
    Me.SecondScopeFrame.BackColor = System.Drawing.Color.Transparent
    Me.SecondScopeFrame.Controls.Add(Me.SecondScopeButton)
    Me.SecondScopeFrame.Controls.Add(Me.SecondScopeAllOption)
    Me.SecondScopeFrame.Controls.Add(Me.SecondScopeOption)
    Me.SecondScopeFrame.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SecondScopeFrame.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SecondScopeFrame.Location = New System.Drawing.Point(19, 126)
    Me.SecondScopeFrame.Name = ResourceStrings2.GetString(1441335065)
    Me.SecondScopeFrame.Padding = New System.Windows.Forms.Padding(0)
    Me.SecondScopeFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SecondScopeFrame.Size = New System.Drawing.Size(335, 105)
    Me.SecondScopeFrame.TabIndex = 23
    Me.SecondScopeFrame.TabStop = False
    Me.SecondScopeFrame.Text = ResourceStrings2.GetString(1441353056)
    '
    'SecondScopeButton
    '
    Me.SecondScopeButton.BackColor = System.Drawing.SystemColors.Control
    Me.SecondScopeButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SecondScopeButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SecondScopeButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SecondScopeButton.Location = New System.Drawing.Point(20, 67)
    Me.SecondScopeButton.Name = ResourceStrings2.GetString(1441348830)
    Me.SecondScopeButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SecondScopeButton.Size = New System.Drawing.Size(137, 28)
    Me.SecondScopeButton.TabIndex = 8
    Me.SecondScopeButton.Text = ResourceStrings2.GetString(1441333360)
    Me.SecondScopeButton.UseVisualStyleBackColor = True
    '
    'SecondScopeAllOption
    '
    Me.SecondScopeAllOption.BackColor = System.Drawing.Color.Transparent
    Me.SecondScopeAllOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.SecondScopeAllOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SecondScopeAllOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SecondScopeAllOption.Location = New System.Drawing.Point(14, 43)
    Me.SecondScopeAllOption.Name = ResourceStrings2.GetString(1441352985)
    Me.SecondScopeAllOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SecondScopeAllOption.Size = New System.Drawing.Size(305, 18)
    Me.SecondScopeAllOption.TabIndex = 7
    Me.SecondScopeAllOption.TabStop = True
    Me.SecondScopeAllOption.Text = ResourceStrings2.GetString(1441351174)
    Me.SecondScopeAllOption.UseVisualStyleBackColor = False
    '
    'SecondScopeOption
    '
    Me.SecondScopeOption.BackColor = System.Drawing.Color.Transparent
    Me.SecondScopeOption.Checked = True
    Me.SecondScopeOption.Cursor = System.Windows.Forms.Cursors.Default
    Me.SecondScopeOption.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SecondScopeOption.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SecondScopeOption.Location = New System.Drawing.Point(14, 20)
    Me.SecondScopeOption.Name = ResourceStrings2.GetString(1441353002)
    Me.SecondScopeOption.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SecondScopeOption.Size = New System.Drawing.Size(337, 17)
    Me.SecondScopeOption.TabIndex = 6
    Me.SecondScopeOption.TabStop = True
    Me.SecondScopeOption.Text = ResourceStrings2.GetString(1441351380)
    Me.SecondScopeOption.UseVisualStyleBackColor = False
    '
    'SelectionDialog
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.CloseButton
    Me.ClientSize = New System.Drawing.Size(734, 528)
    Me.Controls.Add(Me.HeaderFrame)
    Me.Controls.Add(Me.SelectedRowsOnlyCheckBox)
    Me.Controls.Add(Me.MainTabControl)
    Me.Controls.Add(Me.CloseButton)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject(ResourceStrings2.GetString(1441345884)), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(3, 29)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = ResourceStrings2.GetString(1441353015)
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = ResourceStrings2.GetString(1441353158)
    Me.TimeBitRateFrame.ResumeLayout(False)
    Me.SelectionOptionsFrame.ResumeLayout(False)
    Me.SelectionOptionsFrame.PerformLayout()
    Me.PatternFrame.ResumeLayout(False)
    Me.PatternFrame.PerformLayout()
    CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainTabControl.ResumeLayout(False)
    Me.SelectionTab.ResumeLayout(False)
    Me.TimeAndRateTab.ResumeLayout(False)
    Me.PatternTab.ResumeLayout(False)
    Me.ExtrasTab.ResumeLayout(False)
    Me.ExtrasFrame.ResumeLayout(False)
    Me.ExtrasFrame.PerformLayout()
    Me.HeaderFrame.ResumeLayout(False)
    Me.HeaderFrame.PerformLayout()
    Me.ScopeFrame.ResumeLayout(False)
    Me.SecondScopeFrame.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()
  End Sub
End Class
