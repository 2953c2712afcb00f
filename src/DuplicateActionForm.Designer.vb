<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DuplicateActionForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public Hints As System.Windows.Forms.ToolTip
	Public WithEvents ProgressBar As System.Windows.Forms.ProgressBar
	Public WithEvents HideOrphanCheck As System.Windows.Forms.CheckBox
	Public WithEvents RemoveEmptyCheck As System.Windows.Forms.CheckBox
	Public WithEvents FolderButton As System.Windows.Forms.Button
    Public WithEvents MoveFolderText As System.Windows.Forms.TextBox
    Public WithEvents MoveButton As System.Windows.Forms.Button
    Public WithEvents RetainStructureCheck As System.Windows.Forms.CheckBox
    Public WithEvents MoveFolderLabel As System.Windows.Forms.Label
    Public WithEvents MoveIcon As System.Windows.Forms.PictureBox
    Public WithEvents MoveGroup As System.Windows.Forms.GroupBox
    Public WithEvents DeleteRecycleCheck As System.Windows.Forms.CheckBox
    Public WithEvents DeleteButton As System.Windows.Forms.Button
    Public WithEvents DeleteIcon As System.Windows.Forms.PictureBox
    Public WithEvents DeleteGroup As System.Windows.Forms.GroupBox
    Public WithEvents CloseButton As System.Windows.Forms.Button
    Public WithEvents SelectionLabel As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DuplicateActionForm))
        Me.Hints = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderButton = New System.Windows.Forms.Button
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.HideOrphanCheck = New System.Windows.Forms.CheckBox
        Me.RemoveEmptyCheck = New System.Windows.Forms.CheckBox
        Me.MoveGroup = New System.Windows.Forms.GroupBox
        Me.CopyButton = New System.Windows.Forms.Button
        Me.MoveFolderText = New System.Windows.Forms.TextBox
        Me.MoveButton = New System.Windows.Forms.Button
        Me.MoveIcon = New System.Windows.Forms.PictureBox
        Me.RetainStructureCheck = New System.Windows.Forms.CheckBox
        Me.MoveFolderLabel = New System.Windows.Forms.Label
        Me.DeleteGroup = New System.Windows.Forms.GroupBox
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.DeleteRecycleCheck = New System.Windows.Forms.CheckBox
        Me.DeleteIcon = New System.Windows.Forms.PictureBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SelectionLabel = New System.Windows.Forms.Label
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.RenameGroup = New System.Windows.Forms.GroupBox
        Me.SuffixLabel = New System.Windows.Forms.Label
        Me.RenameSuffixBox = New System.Windows.Forms.TextBox
        Me.PrefixLabel = New System.Windows.Forms.Label
        Me.RenamePrefixBox = New System.Windows.Forms.TextBox
        Me.RenameButton = New System.Windows.Forms.Button
        Me.RenameIcon = New System.Windows.Forms.PictureBox
        Me.HardlinkGroup = New System.Windows.Forms.GroupBox
        Me.HardlinkLabel = New System.Windows.Forms.Label
        Me.HardlinkButton = New System.Windows.Forms.Button
        Me.HardlinkIcon = New System.Windows.Forms.PictureBox
        Me.Worker = New System.ComponentModel.BackgroundWorker
        Me.StopButton = New System.Windows.Forms.Button
        Me.MoveGroup.SuspendLayout()
        CType(Me.MoveIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DeleteGroup.SuspendLayout()
        CType(Me.DeleteIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RenameGroup.SuspendLayout()
        CType(Me.RenameIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HardlinkGroup.SuspendLayout()
        CType(Me.HardlinkIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FolderButton
        '
        Me.FolderButton.BackColor = System.Drawing.SystemColors.Control
        Me.FolderButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FolderButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolderButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FolderButton.Location = New System.Drawing.Point(316, 37)
        Me.FolderButton.Name = ResourceStrings2.GetString(1441343074)
        Me.FolderButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FolderButton.Size = New System.Drawing.Size(25, 25)
        Me.FolderButton.TabIndex = 2
        Me.FolderButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FolderButton.UseVisualStyleBackColor = False
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar.ForeColor = System.Drawing.Color.Firebrick
        Me.ProgressBar.Location = New System.Drawing.Point(2, 385)
        Me.ProgressBar.Name = ResourceStrings2.GetString(1441349072)
        Me.ProgressBar.Size = New System.Drawing.Size(733, 16)
        Me.ProgressBar.TabIndex = 19
        '
        'HideOrphanCheck
        '
        Me.HideOrphanCheck.BackColor = System.Drawing.Color.Transparent
        Me.HideOrphanCheck.Checked = True
        Me.HideOrphanCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HideOrphanCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.HideOrphanCheck.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HideOrphanCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HideOrphanCheck.Location = New System.Drawing.Point(202, 297)
        Me.HideOrphanCheck.Name = ResourceStrings2.GetString(1441342991)
        Me.HideOrphanCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HideOrphanCheck.Size = New System.Drawing.Size(329, 27)
        Me.HideOrphanCheck.TabIndex = 6
        Me.HideOrphanCheck.Text = ResourceStrings2.GetString(1441343003)
        Me.HideOrphanCheck.UseVisualStyleBackColor = False
        '
        'RemoveEmptyCheck
        '
        Me.RemoveEmptyCheck.BackColor = System.Drawing.Color.Transparent
        Me.RemoveEmptyCheck.Checked = True
        Me.RemoveEmptyCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RemoveEmptyCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.RemoveEmptyCheck.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveEmptyCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RemoveEmptyCheck.Location = New System.Drawing.Point(202, 283)
        Me.RemoveEmptyCheck.Name = ResourceStrings2.GetString(1441343193)
        Me.RemoveEmptyCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemoveEmptyCheck.Size = New System.Drawing.Size(301, 17)
        Me.RemoveEmptyCheck.TabIndex = 5
        Me.RemoveEmptyCheck.Text = ResourceStrings2.GetString(1441343211)
        Me.RemoveEmptyCheck.UseVisualStyleBackColor = False
        '
        'MoveGroup
        '
        Me.MoveGroup.BackColor = System.Drawing.Color.Transparent
        Me.MoveGroup.Controls.Add(Me.CopyButton)
        Me.MoveGroup.Controls.Add(Me.FolderButton)
        Me.MoveGroup.Controls.Add(Me.MoveFolderText)
        Me.MoveGroup.Controls.Add(Me.MoveButton)
        Me.MoveGroup.Controls.Add(Me.MoveIcon)
        Me.MoveGroup.Controls.Add(Me.RetainStructureCheck)
        Me.MoveGroup.Controls.Add(Me.MoveFolderLabel)
        Me.MoveGroup.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveGroup.ForeColor = System.Drawing.Color.Gray
        Me.MoveGroup.Location = New System.Drawing.Point(8, 129)
        Me.MoveGroup.Name = ResourceStrings2.GetString(1441343116)
        Me.MoveGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.MoveGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MoveGroup.Size = New System.Drawing.Size(357, 134)
        Me.MoveGroup.TabIndex = 2
        Me.MoveGroup.TabStop = False
        Me.MoveGroup.Text = ResourceStrings2.GetString(1441343107)
        '
        'CopyButton
        '
        Me.CopyButton.BackColor = System.Drawing.Color.Transparent
        Me.CopyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyButton.Location = New System.Drawing.Point(207, 92)
        Me.CopyButton.Name = ResourceStrings2.GetString(1441343146)
        Me.CopyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyButton.Size = New System.Drawing.Size(117, 25)
        Me.CopyButton.TabIndex = 5
        Me.CopyButton.Text = ResourceStrings2.GetString(1441343160)
        Me.CopyButton.UseVisualStyleBackColor = False
        '
        'MoveFolderText
        '
        Me.MoveFolderText.AcceptsReturn = True
        Me.MoveFolderText.BackColor = System.Drawing.SystemColors.Window
        Me.MoveFolderText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MoveFolderText.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveFolderText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MoveFolderText.Location = New System.Drawing.Point(61, 41)
        Me.MoveFolderText.MaxLength = 0
        Me.MoveFolderText.Name = ResourceStrings2.GetString(1441341773)
        Me.MoveFolderText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MoveFolderText.Size = New System.Drawing.Size(249, 20)
        Me.MoveFolderText.TabIndex = 1
        '
        'MoveButton
        '
        Me.MoveButton.BackColor = System.Drawing.Color.Transparent
        Me.MoveButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.MoveButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MoveButton.Location = New System.Drawing.Point(66, 92)
        Me.MoveButton.Name = ResourceStrings2.GetString(1441341788)
        Me.MoveButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MoveButton.Size = New System.Drawing.Size(119, 25)
        Me.MoveButton.TabIndex = 4
        Me.MoveButton.Text = ResourceStrings2.GetString(1441341805)
        Me.MoveButton.UseVisualStyleBackColor = False
        '
        'MoveIcon
        '
        Me.MoveIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.MoveIcon.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441341798)), System.Drawing.Image)
        Me.MoveIcon.Location = New System.Drawing.Point(8, 54)
        Me.MoveIcon.Name = ResourceStrings2.GetString(1441341811)
        Me.MoveIcon.Size = New System.Drawing.Size(32, 32)
        Me.MoveIcon.TabIndex = 16
        Me.MoveIcon.TabStop = False
        '
        'RetainStructureCheck
        '
        Me.RetainStructureCheck.BackColor = System.Drawing.Color.Transparent
        Me.RetainStructureCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.RetainStructureCheck.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RetainStructureCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RetainStructureCheck.Location = New System.Drawing.Point(61, 69)
        Me.RetainStructureCheck.Name = ResourceStrings2.GetString(1441341702)
        Me.RetainStructureCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RetainStructureCheck.Size = New System.Drawing.Size(289, 17)
        Me.RetainStructureCheck.TabIndex = 3
        Me.RetainStructureCheck.Text = ResourceStrings2.GetString(1441341740)
        Me.RetainStructureCheck.UseVisualStyleBackColor = False
        '
        'MoveFolderLabel
        '
        Me.MoveFolderLabel.AutoSize = True
        Me.MoveFolderLabel.BackColor = System.Drawing.Color.Transparent
        Me.MoveFolderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MoveFolderLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveFolderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MoveFolderLabel.Location = New System.Drawing.Point(61, 25)
        Me.MoveFolderLabel.Name = ResourceStrings2.GetString(1441333828)
        Me.MoveFolderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MoveFolderLabel.Size = New System.Drawing.Size(113, 14)
        Me.MoveFolderLabel.TabIndex = 2
        Me.MoveFolderLabel.Text = ResourceStrings2.GetString(1441341746)
        '
        'DeleteGroup
        '
        Me.DeleteGroup.BackColor = System.Drawing.Color.Transparent
        Me.DeleteGroup.Controls.Add(Me.DeleteButton)
        Me.DeleteGroup.Controls.Add(Me.DeleteRecycleCheck)
        Me.DeleteGroup.Controls.Add(Me.DeleteIcon)
        Me.DeleteGroup.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteGroup.ForeColor = System.Drawing.Color.Gray
        Me.DeleteGroup.Location = New System.Drawing.Point(8, 28)
        Me.DeleteGroup.Name = ResourceStrings2.GetString(1441341905)
        Me.DeleteGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.DeleteGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DeleteGroup.Size = New System.Drawing.Size(357, 95)
        Me.DeleteGroup.TabIndex = 1
        Me.DeleteGroup.TabStop = False
        Me.DeleteGroup.Text = ResourceStrings2.GetString(1441341924)
        '
        'DeleteButton
        '
        Me.DeleteButton.BackColor = System.Drawing.Color.Transparent
        Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.DeleteButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DeleteButton.Location = New System.Drawing.Point(61, 53)
        Me.DeleteButton.Name = ResourceStrings2.GetString(1441341937)
        Me.DeleteButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DeleteButton.Size = New System.Drawing.Size(170, 25)
        Me.DeleteButton.TabIndex = 1
        Me.DeleteButton.Text = ResourceStrings2.GetString(1441341830)
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'DeleteRecycleCheck
        '
        Me.DeleteRecycleCheck.BackColor = System.Drawing.Color.Transparent
        Me.DeleteRecycleCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.DeleteRecycleCheck.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteRecycleCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DeleteRecycleCheck.Location = New System.Drawing.Point(61, 27)
        Me.DeleteRecycleCheck.Name = ResourceStrings2.GetString(1441341848)
        Me.DeleteRecycleCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DeleteRecycleCheck.Size = New System.Drawing.Size(285, 17)
        Me.DeleteRecycleCheck.TabIndex = 0
        Me.DeleteRecycleCheck.Text = ResourceStrings2.GetString(1441341857)
        Me.DeleteRecycleCheck.UseVisualStyleBackColor = False
        '
        'DeleteIcon
        '
        Me.DeleteIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.DeleteIcon.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441341509)), System.Drawing.Image)
        Me.DeleteIcon.Location = New System.Drawing.Point(8, 27)
        Me.DeleteIcon.Name = ResourceStrings2.GetString(1441341526)
        Me.DeleteIcon.Size = New System.Drawing.Size(32, 32)
        Me.DeleteIcon.TabIndex = 15
        Me.DeleteIcon.TabStop = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Transparent
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(308, 340)
        Me.CloseButton.Name = ResourceStrings2.GetString(1441338844)
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(121, 29)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = ResourceStrings2.GetString(1441338861)
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'SelectionLabel
        '
        Me.SelectionLabel.BackColor = System.Drawing.Color.Transparent
        Me.SelectionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectionLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectionLabel.ForeColor = System.Drawing.Color.Blue
        Me.SelectionLabel.Location = New System.Drawing.Point(8, 9)
        Me.SelectionLabel.Name = ResourceStrings2.GetString(1441341541)
        Me.SelectionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelectionLabel.Size = New System.Drawing.Size(720, 16)
        Me.SelectionLabel.TabIndex = 0
        Me.SelectionLabel.Text = ResourceStrings2.GetString(1441341562)
        Me.SelectionLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RenameGroup
        '
        Me.RenameGroup.BackColor = System.Drawing.Color.Transparent
        Me.RenameGroup.Controls.Add(Me.SuffixLabel)
        Me.RenameGroup.Controls.Add(Me.RenameSuffixBox)
        Me.RenameGroup.Controls.Add(Me.PrefixLabel)
        Me.RenameGroup.Controls.Add(Me.RenamePrefixBox)
        Me.RenameGroup.Controls.Add(Me.RenameButton)
        Me.RenameGroup.Controls.Add(Me.RenameIcon)
        Me.RenameGroup.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenameGroup.ForeColor = System.Drawing.Color.Gray
        Me.RenameGroup.Location = New System.Drawing.Point(371, 28)
        Me.RenameGroup.Name = ResourceStrings2.GetString(1441333744)
        Me.RenameGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.RenameGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RenameGroup.Size = New System.Drawing.Size(357, 120)
        Me.RenameGroup.TabIndex = 3
        Me.RenameGroup.TabStop = False
        Me.RenameGroup.Text = ResourceStrings2.GetString(1441341449)
        '
        'SuffixLabel
        '
        Me.SuffixLabel.AutoSize = True
        Me.SuffixLabel.BackColor = System.Drawing.Color.Transparent
        Me.SuffixLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SuffixLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuffixLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SuffixLabel.Location = New System.Drawing.Point(162, 27)
        Me.SuffixLabel.Name = ResourceStrings2.GetString(1441341466)
        Me.SuffixLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SuffixLabel.Size = New System.Drawing.Size(36, 14)
        Me.SuffixLabel.TabIndex = 19
        Me.SuffixLabel.Text = ResourceStrings2.GetString(1441341482)
        '
        'RenameSuffixBox
        '
        Me.RenameSuffixBox.AcceptsReturn = True
        Me.RenameSuffixBox.BackColor = System.Drawing.SystemColors.Window
        Me.RenameSuffixBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RenameSuffixBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenameSuffixBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RenameSuffixBox.Location = New System.Drawing.Point(162, 45)
        Me.RenameSuffixBox.MaxLength = 0
        Me.RenameSuffixBox.Name = ResourceStrings2.GetString(1441341497)
        Me.RenameSuffixBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RenameSuffixBox.Size = New System.Drawing.Size(71, 20)
        Me.RenameSuffixBox.TabIndex = 2
        Me.RenameSuffixBox.Text = ResourceStrings2.GetString(1441341642)
        '
        'PrefixLabel
        '
        Me.PrefixLabel.AutoSize = True
        Me.PrefixLabel.BackColor = System.Drawing.Color.Transparent
        Me.PrefixLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrefixLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrefixLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrefixLabel.Location = New System.Drawing.Point(73, 27)
        Me.PrefixLabel.Name = ResourceStrings2.GetString(1441341662)
        Me.PrefixLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrefixLabel.Size = New System.Drawing.Size(35, 14)
        Me.PrefixLabel.TabIndex = 17
        Me.PrefixLabel.Text = ResourceStrings2.GetString(1441341678)
        '
        'RenamePrefixBox
        '
        Me.RenamePrefixBox.AcceptsReturn = True
        Me.RenamePrefixBox.BackColor = System.Drawing.SystemColors.Window
        Me.RenamePrefixBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RenamePrefixBox.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenamePrefixBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RenamePrefixBox.Location = New System.Drawing.Point(73, 45)
        Me.RenamePrefixBox.MaxLength = 0
        Me.RenamePrefixBox.Name = ResourceStrings2.GetString(1441341693)
        Me.RenamePrefixBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RenamePrefixBox.Size = New System.Drawing.Size(71, 20)
        Me.RenamePrefixBox.TabIndex = 1
        '
        'RenameButton
        '
        Me.RenameButton.BackColor = System.Drawing.Color.Transparent
        Me.RenameButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.RenameButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenameButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenameButton.Location = New System.Drawing.Point(73, 70)
        Me.RenameButton.Name = ResourceStrings2.GetString(1441341582)
        Me.RenameButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RenameButton.Size = New System.Drawing.Size(170, 25)
        Me.RenameButton.TabIndex = 3
        Me.RenameButton.Text = ResourceStrings2.GetString(1441341598)
        Me.RenameButton.UseVisualStyleBackColor = False
        '
        'RenameIcon
        '
        Me.RenameIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.RenameIcon.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441341611)), System.Drawing.Image)
        Me.RenameIcon.Location = New System.Drawing.Point(21, 33)
        Me.RenameIcon.Name = ResourceStrings2.GetString(1441341619)
        Me.RenameIcon.Size = New System.Drawing.Size(32, 31)
        Me.RenameIcon.TabIndex = 15
        Me.RenameIcon.TabStop = False
        '
        'HardlinkGroup
        '
        Me.HardlinkGroup.BackColor = System.Drawing.Color.Transparent
        Me.HardlinkGroup.Controls.Add(Me.HardlinkLabel)
        Me.HardlinkGroup.Controls.Add(Me.HardlinkButton)
        Me.HardlinkGroup.Controls.Add(Me.HardlinkIcon)
        Me.HardlinkGroup.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HardlinkGroup.ForeColor = System.Drawing.Color.Gray
        Me.HardlinkGroup.Location = New System.Drawing.Point(371, 154)
        Me.HardlinkGroup.Name = ResourceStrings2.GetString(1441334870)
        Me.HardlinkGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.HardlinkGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HardlinkGroup.Size = New System.Drawing.Size(357, 102)
        Me.HardlinkGroup.TabIndex = 4
        Me.HardlinkGroup.TabStop = False
        Me.HardlinkGroup.Text = ResourceStrings2.GetString(1441342301)
        '
        'HardlinkLabel
        '
        Me.HardlinkLabel.BackColor = System.Drawing.Color.Transparent
        Me.HardlinkLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HardlinkLabel.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HardlinkLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HardlinkLabel.Location = New System.Drawing.Point(19, 72)
        Me.HardlinkLabel.Name = ResourceStrings2.GetString(1441342312)
        Me.HardlinkLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HardlinkLabel.Size = New System.Drawing.Size(326, 24)
        Me.HardlinkLabel.TabIndex = 17
        Me.HardlinkLabel.Text = ResourceStrings2.GetString(1441342330)
        '
        'HardlinkButton
        '
        Me.HardlinkButton.BackColor = System.Drawing.Color.Transparent
        Me.HardlinkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HardlinkButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HardlinkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HardlinkButton.Location = New System.Drawing.Point(73, 37)
        Me.HardlinkButton.Name = ResourceStrings2.GetString(1441342211)
        Me.HardlinkButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HardlinkButton.Size = New System.Drawing.Size(170, 25)
        Me.HardlinkButton.TabIndex = 1
        Me.HardlinkButton.Text = ResourceStrings2.GetString(1441342301)
        Me.HardlinkButton.UseVisualStyleBackColor = False
        '
        'HardlinkIcon
        '
        Me.HardlinkIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.HardlinkIcon.Image = CType(resources.GetObject(ResourceStrings2.GetString(1441342253)), System.Drawing.Image)
        Me.HardlinkIcon.Location = New System.Drawing.Point(22, 29)
        Me.HardlinkIcon.Name = ResourceStrings2.GetString(1441342261)
        Me.HardlinkIcon.Size = New System.Drawing.Size(32, 31)
        Me.HardlinkIcon.TabIndex = 15
        Me.HardlinkIcon.TabStop = False
        '
        'Worker
        '
        Me.Worker.WorkerReportsProgress = True
        Me.Worker.WorkerSupportsCancellation = True
        '
        'StopButton
        '
        Me.StopButton.BackColor = System.Drawing.Color.Transparent
        Me.StopButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.StopButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.StopButton.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StopButton.Location = New System.Drawing.Point(299, 334)
        Me.StopButton.Name = ResourceStrings2.GetString(1441342407)
        Me.StopButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StopButton.Size = New System.Drawing.Size(139, 45)
        Me.StopButton.TabIndex = 20
        Me.StopButton.Text = ResourceStrings2.GetString(1441342423)
        Me.StopButton.UseVisualStyleBackColor = False
        Me.StopButton.Visible = False
        '
        'DuplicateActionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(737, 403)
        Me.ControlBox = False
        Me.Controls.Add(Me.HardlinkGroup)
        Me.Controls.Add(Me.RenameGroup)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.HideOrphanCheck)
        Me.Controls.Add(Me.RemoveEmptyCheck)
        Me.Controls.Add(Me.MoveGroup)
        Me.Controls.Add(Me.DeleteGroup)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SelectionLabel)
        Me.Controls.Add(Me.StopButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings2.GetString(1441340112), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(ResourceStrings2.GetString(1441345884)), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings2.GetString(1441342442)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ResourceStrings2.GetString(1441342456)
        Me.MoveGroup.ResumeLayout(False)
        Me.MoveGroup.PerformLayout()
        CType(Me.MoveIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DeleteGroup.ResumeLayout(False)
        CType(Me.DeleteIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RenameGroup.ResumeLayout(False)
        Me.RenameGroup.PerformLayout()
        CType(Me.RenameIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HardlinkGroup.ResumeLayout(False)
        CType(Me.HardlinkIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents CopyButton As System.Windows.Forms.Button
    Public WithEvents RenameGroup As System.Windows.Forms.GroupBox
    Public WithEvents PrefixLabel As System.Windows.Forms.Label
    Public WithEvents RenamePrefixBox As System.Windows.Forms.TextBox
    Public WithEvents RenameButton As System.Windows.Forms.Button
    Public WithEvents RenameIcon As System.Windows.Forms.PictureBox
    Public WithEvents HardlinkGroup As System.Windows.Forms.GroupBox
    Public WithEvents HardlinkLabel As System.Windows.Forms.Label
    Public WithEvents HardlinkButton As System.Windows.Forms.Button
    Public WithEvents HardlinkIcon As System.Windows.Forms.PictureBox
    Public WithEvents SuffixLabel As System.Windows.Forms.Label
    Public WithEvents RenameSuffixBox As System.Windows.Forms.TextBox
    Friend WithEvents Worker As System.ComponentModel.BackgroundWorker
    Public WithEvents StopButton As System.Windows.Forms.Button
#End Region 
End Class
