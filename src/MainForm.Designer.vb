<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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

    Public Tips As System.Windows.Forms.ToolTip

    Public WithEvents ZoomButton As System.Windows.Forms.Button
    Public WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Public WithEvents ImageBox As System.Windows.Forms.PictureBox
    Public WithEvents ImagePanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ExifTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowHideButton As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ZoomButton = New System.Windows.Forms.Button()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImagePanel = New System.Windows.Forms.Panel()
        Me.ImageBox = New System.Windows.Forms.PictureBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ExifTextBox = New System.Windows.Forms.TextBox()
        Me.ShowHideButton = New System.Windows.Forms.Button()
        Me.StatusBar.SuspendLayout()
        Me.ImagePanel.SuspendLayout()
        CType(Me.ImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ZoomButton
        '
        Me.ZoomButton.BackColor = System.Drawing.SystemColors.Control
        Me.ZoomButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZoomButton.Enabled = False
        Me.ZoomButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZoomButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ZoomButton.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.ZoomButton.Location = New System.Drawing.Point(8, 4)
        Me.ZoomButton.Name = "ZoomButton"
        Me.ZoomButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZoomButton.Size = New System.Drawing.Size(83, 31)
        Me.ZoomButton.TabIndex = 0
        Me.ZoomButton.Text = "Reset"
        Me.ZoomButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ZoomButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ZoomButton.UseVisualStyleBackColor = True
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 256)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(508, 22)
        Me.StatusBar.TabIndex = 5
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(11, 17)
        Me.StatusLabel.Text = "X"
        '
        'ImagePanel
        '
        Me.ImagePanel.BackColor = System.Drawing.SystemColors.Window
        Me.ImagePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImagePanel.Controls.Add(Me.ImageBox)
        Me.ImagePanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImagePanel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImagePanel.ForeColor = System.Drawing.SystemColors.MenuBar
        Me.ImagePanel.Location = New System.Drawing.Point(8, 41)
        Me.ImagePanel.Name = "ImagePanel"
        Me.ImagePanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ImagePanel.Size = New System.Drawing.Size(290, 207)
        Me.ImagePanel.TabIndex = 3
        '
        'ImageBox
        '
        Me.ImageBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageBox.Location = New System.Drawing.Point(0, 0)
        Me.ImageBox.Name = "ImageBox"
        Me.ImageBox.Size = New System.Drawing.Size(288, 205)
        Me.ImageBox.TabIndex = 0
        Me.ImageBox.TabStop = False
        Me.ImageBox.WaitOnLoad = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(204, 5)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(84, 31)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = "Close Window"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ExifTextBox
        '
        Me.ExifTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.ExifTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ExifTextBox.Location = New System.Drawing.Point(311, 41)
        Me.ExifTextBox.Multiline = True
        Me.ExifTextBox.Name = "ExifTextBox"
        Me.ExifTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ExifTextBox.Size = New System.Drawing.Size(191, 206)
        Me.ExifTextBox.TabIndex = 4
        Me.ExifTextBox.TabStop = False
        Me.ExifTextBox.WordWrap = False
        '
        'ShowHideButton
        '
        Me.ShowHideButton.Location = New System.Drawing.Point(108, 4)
        Me.ShowHideButton.Name = "ShowHideButton"
        Me.ShowHideButton.Size = New System.Drawing.Size(76, 31)
        Me.ShowHideButton.TabIndex = 1
        Me.ShowHideButton.Text = "Hide metadata"
        Me.ShowHideButton.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(508, 278)
        Me.Controls.Add(Me.ShowHideButton)
        Me.Controls.Add(Me.ExifTextBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ZoomButton)
        Me.Controls.Add(Me.ImagePanel)
        Me.Controls.Add(Me.StatusBar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 15)
        Me.MinimumSize = New System.Drawing.Size(338, 254)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Preview"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ImagePanel.ResumeLayout(False)
        CType(Me.ImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
