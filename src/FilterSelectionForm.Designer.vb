<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilterSelectionForm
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
    Public HintToolTip As System.Windows.Forms.ToolTip
    Public WithEvents CancelDialogButton As System.Windows.Forms.Button
    Public WithEvents OkButton As System.Windows.Forms.Button
    Public WithEvents FilterList As System.Windows.Forms.ListBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FilterSelectionForm))
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CancelDialogButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.FilterList = New System.Windows.Forms.ListBox()
        Me.FilterGroup = New System.Windows.Forms.GroupBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.SelectedTypeLabel = New System.Windows.Forms.Label()
        Me.PreviewPicture = New System.Windows.Forms.PictureBox()
        Me.FilterGroup.SuspendLayout()
        CType(Me.PreviewPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.BackColor = System.Drawing.Color.Transparent
        Me.CancelDialogButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelDialogButton.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelDialogButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelDialogButton.Location = New System.Drawing.Point(282, 236)
        Me.CancelDialogButton.Name = "Command2"
        Me.CancelDialogButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelDialogButton.Size = New System.Drawing.Size(110, 29)
        Me.CancelDialogButton.TabIndex = 3
        Me.CancelDialogButton.Text = "Cancel"
        Me.CancelDialogButton.UseVisualStyleBackColor = False
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.Color.Transparent
        Me.OkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkButton.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Location = New System.Drawing.Point(12, 236)
        Me.OkButton.Name = "Command1"
        Me.OkButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OkButton.Size = New System.Drawing.Size(110, 29)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'FilterList
        '
        Me.FilterList.BackColor = System.Drawing.SystemColors.Window
        Me.FilterList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FilterList.Cursor = System.Windows.Forms.Cursors.Default
        Me.FilterList.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FilterList.ItemHeight = 15
        Me.FilterList.Location = New System.Drawing.Point(6, 19)
        Me.FilterList.Name = "List1"
        Me.FilterList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FilterList.Size = New System.Drawing.Size(366, 135)
        Me.FilterList.TabIndex = 0
        '
        'FilterGroup
        '
        Me.FilterGroup.Controls.Add(Me.FilterList)
        Me.FilterGroup.Location = New System.Drawing.Point(12, 6)
        Me.FilterGroup.Name = "GroupBox1"
        Me.FilterGroup.Size = New System.Drawing.Size(380, 161)
        Me.FilterGroup.TabIndex = 0
        Me.FilterGroup.TabStop = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.Transparent
        Me.SaveButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveButton.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveButton.Location = New System.Drawing.Point(143, 236)
        Me.SaveButton.Name = "SaveCustBtn"
        Me.SaveButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveButton.Size = New System.Drawing.Size(110, 29)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.Text = "Save as..."
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'SelectedTypeLabel
        '
        Me.SelectedTypeLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedTypeLabel.ForeColor = System.Drawing.Color.DimGray
        Me.SelectedTypeLabel.Location = New System.Drawing.Point(80, 181)
        Me.SelectedTypeLabel.Name = "SelTypeTxt"
        Me.SelectedTypeLabel.Size = New System.Drawing.Size(319, 49)
        Me.SelectedTypeLabel.TabIndex = 4
        Me.SelectedTypeLabel.Text = "..."
        '
        'PreviewPicture
        '
        Me.PreviewPicture.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PreviewPicture.Location = New System.Drawing.Point(21, 181)
        Me.PreviewPicture.Name = "PictureBox1"
        Me.PreviewPicture.Size = New System.Drawing.Size(53, 49)
        Me.PreviewPicture.TabIndex = 6
        Me.PreviewPicture.TabStop = False
        '
        'FilterSelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(411, 289)
        Me.Controls.Add(Me.PreviewPicture)
        Me.Controls.Add(Me.SelectedTypeLabel)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.FilterGroup)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Controls.Add(Me.OkButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileTypeSelector"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select File Type"
        Me.FilterGroup.ResumeLayout(False)
        CType(Me.PreviewPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Public WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents SelectedTypeLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewPicture As System.Windows.Forms.PictureBox
End Class
