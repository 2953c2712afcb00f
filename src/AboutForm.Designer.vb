<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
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

    Public InfoToolTip As System.Windows.Forms.ToolTip
    Public WithEvents ChkUpdateBtn As System.Windows.Forms.Button
    Public WithEvents CmdOK As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LblVersion As System.Windows.Forms.Label
    Public WithEvents LblDisclaimer As System.Windows.Forms.Label
    Public WithEvents AGVersion As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.InfoToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkUpdateBtn = New System.Windows.Forms.Button()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblDisclaimer = New System.Windows.Forms.Label()
        Me.AGVersion = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkUpdateBtn
        '
        Me.ChkUpdateBtn.BackColor = System.Drawing.Color.Transparent
        Me.ChkUpdateBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkUpdateBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUpdateBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkUpdateBtn.Location = New System.Drawing.Point(187, 281)
        Me.ChkUpdateBtn.Name = "ChkUpdateBtn"
        Me.ChkUpdateBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkUpdateBtn.Size = New System.Drawing.Size(127, 35)
        Me.ChkUpdateBtn.TabIndex = 4
        Me.ChkUpdateBtn.Text = "Updates"
        Me.ChkUpdateBtn.UseVisualStyleBackColor = False
        '
        'CmdOK
        '
        Me.CmdOK.BackColor = System.Drawing.Color.Transparent
        Me.CmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOK.Location = New System.Drawing.Point(17, 281)
        Me.CmdOK.Name = "cmdOK"
        Me.CmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdOK.Size = New System.Drawing.Size(130, 35)
        Me.CmdOK.TabIndex = 3
        Me.CmdOK.Text = "Cancel"
        Me.CmdOK.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(282, 329)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Label5"
        '
        'LblVersion
        '
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersion.ForeColor = System.Drawing.Color.DimGray
        Me.LblVersion.Location = New System.Drawing.Point(68, 172)
        Me.LblVersion.Name = "lblVersion"
        Me.LblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVersion.Size = New System.Drawing.Size(203, 18)
        Me.LblVersion.TabIndex = 0
        Me.LblVersion.Text = "Version"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDisclaimer
        '
        Me.LblDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.LblDisclaimer.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDisclaimer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDisclaimer.Location = New System.Drawing.Point(10, 222)
        Me.LblDisclaimer.Name = "lblDisclaimer"
        Me.LblDisclaimer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDisclaimer.Size = New System.Drawing.Size(313, 65)
        Me.LblDisclaimer.TabIndex = 2
        Me.LblDisclaimer.Text = "Disclaimer"
        '
        'AGVersion
        '
        Me.AGVersion.BackColor = System.Drawing.Color.Transparent
        Me.AGVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.AGVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AGVersion.ForeColor = System.Drawing.Color.DarkGray
        Me.AGVersion.Location = New System.Drawing.Point(68, 190)
        Me.AGVersion.Name = "AGVersion"
        Me.AGVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AGVersion.Size = New System.Drawing.Size(203, 18)
        Me.AGVersion.TabIndex = 1
        Me.AGVersion.Text = "Version"
        Me.AGVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(68, 84)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(203, 85)
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(31, 12)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(272, 77)
        Me.LogoPictureBox.TabIndex = 11
        Me.LogoPictureBox.TabStop = False
        '
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.CmdOK
        Me.ClientSize = New System.Drawing.Size(330, 353)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.AGVersion)
        Me.Controls.Add(Me.ChkUpdateBtn)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblDisclaimer)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(156, 129)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents LogoPictureBox As System.Windows.Forms.PictureBox

End Class
