<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DC_ScanForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DC_ScanForm))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.InfoLbl = New System.Windows.Forms.Label()
        Me.TimeLbl = New System.Windows.Forms.Label()
        Me.ProgLbl4 = New System.Windows.Forms.Label()
        Me.ProgLbl3 = New System.Windows.Forms.Label()
        Me.ProgLbl2 = New System.Windows.Forms.Label()
        Me.ProgLbl1 = New System.Windows.Forms.Label()
        Me.CancelBtn = New System.Windows.Forms.Button()
        Me.ProgressGroup = New System.Windows.Forms.GroupBox()
        Me.StatsBtn = New System.Windows.Forms.Button()
        Me.iconDupes = New System.Windows.Forms.PictureBox()
        Me.iconTime = New System.Windows.Forms.PictureBox()
        Me.iconDrive = New System.Windows.Forms.PictureBox()
        Me.iconGroups = New System.Windows.Forms.PictureBox()
        Me.InfoGroup = New System.Windows.Forms.GroupBox()
        Me.CloseBtn = New System.Windows.Forms.Button()
        Me.ScanIcon = New System.Windows.Forms.PictureBox()
        Me.ScanFinIcon = New System.Windows.Forms.PictureBox()
        Me.BW1 = New System.ComponentModel.BackgroundWorker()
        Me.ProgressGroup.SuspendLayout()
        CType(Me.iconDupes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iconTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iconDrive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iconGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InfoGroup.SuspendLayout()
        CType(Me.ScanIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScanFinIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(59, 34)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(514, 20)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 54
        Me.ProgressBar1.Visible = False
        '
        'InfoLbl
        '
        Me.InfoLbl.BackColor = System.Drawing.Color.Transparent
        Me.InfoLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.InfoLbl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InfoLbl.Location = New System.Drawing.Point(6, 23)
        Me.InfoLbl.Name = "InfoLbl"
        Me.InfoLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InfoLbl.Size = New System.Drawing.Size(210, 105)
        Me.InfoLbl.TabIndex = 60
        Me.InfoLbl.Text = "InfoLbl"
        '
        'TimeLbl
        '
        Me.TimeLbl.AutoSize = True
        Me.TimeLbl.BackColor = System.Drawing.Color.Transparent
        Me.TimeLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimeLbl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeLbl.ForeColor = System.Drawing.Color.DimGray
        Me.TimeLbl.Location = New System.Drawing.Point(39, 101)
        Me.TimeLbl.Name = "TimeLbl"
        Me.TimeLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeLbl.Size = New System.Drawing.Size(55, 15)
        Me.TimeLbl.TabIndex = 59
        Me.TimeLbl.Text = "TimeLbl"
        '
        'ProgLbl4
        '
        Me.ProgLbl4.AutoSize = True
        Me.ProgLbl4.BackColor = System.Drawing.Color.Transparent
        Me.ProgLbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgLbl4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgLbl4.ForeColor = System.Drawing.Color.Blue
        Me.ProgLbl4.Location = New System.Drawing.Point(39, 73)
        Me.ProgLbl4.Name = "ProgLbl4"
        Me.ProgLbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgLbl4.Size = New System.Drawing.Size(140, 18)
        Me.ProgLbl4.TabIndex = 58
        Me.ProgLbl4.Text = "ProgLabel4"
        '
        'ProgLbl3
        '
        Me.ProgLbl3.AutoSize = True
        Me.ProgLbl3.BackColor = System.Drawing.Color.Transparent
        Me.ProgLbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgLbl3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgLbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProgLbl3.Location = New System.Drawing.Point(39, 48)
        Me.ProgLbl3.Name = "ProgLbl3"
        Me.ProgLbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgLbl3.Size = New System.Drawing.Size(138, 18)
        Me.ProgLbl3.TabIndex = 57
        Me.ProgLbl3.Text = "ProgLabel3"
        '
        'ProgLbl2
        '
        Me.ProgLbl2.AutoSize = True
        Me.ProgLbl2.BackColor = System.Drawing.Color.Transparent
        Me.ProgLbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgLbl2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgLbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProgLbl2.Location = New System.Drawing.Point(39, 23)
        Me.ProgLbl2.Name = "ProgLbl2"
        Me.ProgLbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgLbl2.Size = New System.Drawing.Size(151, 18)
        Me.ProgLbl2.TabIndex = 56
        Me.ProgLbl2.Text = "ProgLabel2"
        '
        'ProgLbl1
        '
        Me.ProgLbl1.AutoSize = True
        Me.ProgLbl1.BackColor = System.Drawing.Color.Transparent
        Me.ProgLbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgLbl1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgLbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProgLbl1.Location = New System.Drawing.Point(55, 9)
        Me.ProgLbl1.Name = "ProgLbl1"
        Me.ProgLbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgLbl1.Size = New System.Drawing.Size(97, 22)
        Me.ProgLbl1.TabIndex = 55
        Me.ProgLbl1.Text = "ProgLabel1"
        '
        'CancelBtn
        '
        Me.CancelBtn.Location = New System.Drawing.Point(98, 225)
        Me.CancelBtn.Name = "Button2"
        Me.CancelBtn.Size = New System.Drawing.Size(172, 43)
        Me.CancelBtn.TabIndex = 62
        Me.CancelBtn.Text = "Cancel"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'ProgressGroup
        '
        Me.ProgressGroup.Controls.Add(Me.StatsBtn)
        Me.ProgressGroup.Controls.Add(Me.iconDupes)
        Me.ProgressGroup.Controls.Add(Me.iconTime)
        Me.ProgressGroup.Controls.Add(Me.iconDrive)
        Me.ProgressGroup.Controls.Add(Me.iconGroups)
        Me.ProgressGroup.Controls.Add(Me.ProgLbl2)
        Me.ProgressGroup.Controls.Add(Me.ProgLbl3)
        Me.ProgressGroup.Controls.Add(Me.ProgLbl4)
        Me.ProgressGroup.Controls.Add(Me.TimeLbl)
        Me.ProgressGroup.Location = New System.Drawing.Point(16, 60)
        Me.ProgressGroup.Name = "GroupBox1"
        Me.ProgressGroup.Size = New System.Drawing.Size(322, 145)
        Me.ProgressGroup.TabIndex = 63
        Me.ProgressGroup.TabStop = False
        Me.ProgressGroup.Text = "GroupBox1"
        '
        'StatsBtn
        '
        Me.StatsBtn.Image = CType(resources.GetObject("StatsBtn.Image"), System.Drawing.Image)
        Me.StatsBtn.Location = New System.Drawing.Point(284, 97)
        Me.StatsBtn.Name = "StatsBtn"
        Me.StatsBtn.Size = New System.Drawing.Size(22, 22)
        Me.StatsBtn.TabIndex = 65
        Me.StatsBtn.UseVisualStyleBackColor = True
        Me.StatsBtn.Visible = False
        '
        'iconDupes
        '
        Me.iconDupes.Image = CType(resources.GetObject("iconDupes.Image"), System.Drawing.Image)
        Me.iconDupes.Location = New System.Drawing.Point(17, 73)
        Me.iconDupes.Name = "iconDupes"
        Me.iconDupes.Size = New System.Drawing.Size(16, 16)
        Me.iconDupes.TabIndex = 64
        Me.iconDupes.TabStop = False
        '
        'iconTime
        '
        Me.iconTime.Image = CType(resources.GetObject("iconTime.Image"), System.Drawing.Image)
        Me.iconTime.Location = New System.Drawing.Point(17, 101)
        Me.iconTime.Name = "iconTime"
        Me.iconTime.Size = New System.Drawing.Size(16, 16)
        Me.iconTime.TabIndex = 63
        Me.iconTime.TabStop = False
        '
        'iconDrive
        '
        Me.iconDrive.Image = CType(resources.GetObject("iconDrive.Image"), System.Drawing.Image)
        Me.iconDrive.Location = New System.Drawing.Point(17, 26)
        Me.iconDrive.Name = "iconDrive"
        Me.iconDrive.Size = New System.Drawing.Size(16, 16)
        Me.iconDrive.TabIndex = 62
        Me.iconDrive.TabStop = False
        '
        'iconGroups
        '
        Me.iconGroups.Image = CType(resources.GetObject("iconGroups.Image"), System.Drawing.Image)
        Me.iconGroups.Location = New System.Drawing.Point(17, 50)
        Me.iconGroups.Name = "iconGroups"
        Me.iconGroups.Size = New System.Drawing.Size(16, 17)
        Me.iconGroups.TabIndex = 61
        Me.iconGroups.TabStop = False
        '
        'InfoGroup
        '
        Me.InfoGroup.Controls.Add(Me.InfoLbl)
        Me.InfoGroup.Location = New System.Drawing.Point(351, 60)
        Me.InfoGroup.Name = "GroupBox2"
        Me.InfoGroup.Size = New System.Drawing.Size(222, 144)
        Me.InfoGroup.TabIndex = 64
        Me.InfoGroup.TabStop = False
        Me.InfoGroup.Text = "GroupBox2"
        '
        'CloseBtn
        '
        Me.CloseBtn.Location = New System.Drawing.Point(300, 225)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(172, 43)
        Me.CloseBtn.TabIndex = 66
        Me.CloseBtn.Text = "Close"
        Me.CloseBtn.UseVisualStyleBackColor = True
        '
        'ScanIcon
        '
        Me.ScanIcon.Location = New System.Drawing.Point(18, 17)
        Me.ScanIcon.Name = "ScanIcon"
        Me.ScanIcon.Size = New System.Drawing.Size(32, 32)
        Me.ScanIcon.TabIndex = 67
        Me.ScanIcon.TabStop = False
        '
        'ScanFinIcon
        '
        Me.ScanFinIcon.Image = CType(resources.GetObject("ScanFinIcon.Image"), System.Drawing.Image)
        Me.ScanFinIcon.Location = New System.Drawing.Point(18, 17)
        Me.ScanFinIcon.Name = "ScanFinIcon"
        Me.ScanFinIcon.Size = New System.Drawing.Size(32, 32)
        Me.ScanFinIcon.TabIndex = 68
        Me.ScanFinIcon.TabStop = False
        Me.ScanFinIcon.Visible = False
        '
        'BW1
        '
        Me.BW1.WorkerReportsProgress = True
        Me.BW1.WorkerSupportsCancellation = True
        '
        'DC_ScanForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(591, 280)
        Me.Controls.Add(Me.ScanFinIcon)
        Me.Controls.Add(Me.ScanIcon)
        Me.Controls.Add(Me.CloseBtn)
        Me.Controls.Add(Me.InfoGroup)
        Me.Controls.Add(Me.ProgressGroup)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ProgLbl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "DC_ScanForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scanning..."
        Me.ProgressGroup.ResumeLayout(False)
        Me.ProgressGroup.PerformLayout()
        CType(Me.iconDupes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iconTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iconDrive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iconGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InfoGroup.ResumeLayout(False)
        CType(Me.ScanIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScanFinIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents InfoLbl As System.Windows.Forms.Label
    Public WithEvents TimeLbl As System.Windows.Forms.Label
    Public WithEvents ProgLbl4 As System.Windows.Forms.Label
    Public WithEvents ProgLbl3 As System.Windows.Forms.Label
    Public WithEvents ProgLbl2 As System.Windows.Forms.Label
    Public WithEvents ProgLbl1 As System.Windows.Forms.Label
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents ProgressGroup As System.Windows.Forms.GroupBox
    Friend WithEvents InfoGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CloseBtn As System.Windows.Forms.Button
    Friend WithEvents iconGroups As System.Windows.Forms.PictureBox
    Friend WithEvents iconDrive As System.Windows.Forms.PictureBox
    Friend WithEvents iconTime As System.Windows.Forms.PictureBox
    Friend WithEvents iconDupes As System.Windows.Forms.PictureBox
    Friend WithEvents StatsBtn As System.Windows.Forms.Button
    Friend WithEvents ScanIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ScanFinIcon As System.Windows.Forms.PictureBox
    Friend WithEvents BW1 As System.ComponentModel.BackgroundWorker
End Class
