<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Options))
        Me.GenGroupBox = New System.Windows.Forms.GroupBox()
        Me.optConfirmExit = New System.Windows.Forms.CheckBox()
        Me.optShowSplashChk = New System.Windows.Forms.CheckBox()
        Me.OKBtn = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.LRBackLbl1 = New System.Windows.Forms.Label()
        Me.LRBackLbl2 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.LRBackBtn1 = New System.Windows.Forms.Button()
        Me.LRBackBtn2 = New System.Windows.Forms.Button()
        Me.DLGroupBox = New System.Windows.Forms.GroupBox()
        Me.CheckedFontBtn = New System.Windows.Forms.Button()
        Me.CheckedFontLbl = New System.Windows.Forms.Label()
        Me.CheckedFontTitleLbl = New System.Windows.Forms.Label()
        Me.SelFontBtn = New System.Windows.Forms.Button()
        Me.ListFontLbl = New System.Windows.Forms.Label()
        Me.ListFontTitleLbl = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.FileOpsGroupBox = New System.Windows.Forms.GroupBox()
        Me.HashTypeCombo = New System.Windows.Forms.ComboBox()
        Me.HashTypeLbl = New System.Windows.Forms.Label()
        Me.GenGroupBox.SuspendLayout()
        Me.DLGroupBox.SuspendLayout()
        Me.FileOpsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GenGroupBox
        '
        Me.GenGroupBox.Controls.Add(Me.optConfirmExit)
        Me.GenGroupBox.Controls.Add(Me.optShowSplashChk)
        Me.GenGroupBox.Location = New System.Drawing.Point(12, 6)
        Me.GenGroupBox.Name = "GenGroupBox"
        Me.GenGroupBox.Size = New System.Drawing.Size(368, 87)
        Me.GenGroupBox.TabIndex = 0
        Me.GenGroupBox.TabStop = False
        Me.GenGroupBox.Text = "General Settings"
        '
        'optConfirmExit
        '
        Me.optConfirmExit.AutoSize = True
        Me.optConfirmExit.Location = New System.Drawing.Point(21, 52)
        Me.optConfirmExit.Name = "optConfirmExit"
        Me.optConfirmExit.Size = New System.Drawing.Size(96, 17)
        Me.optConfirmExit.TabIndex = 1
        Me.optConfirmExit.Text = "Confirm Exit"
        Me.optConfirmExit.UseVisualStyleBackColor = True
        '
        'optShowSplashChk
        '
        Me.optShowSplashChk.AutoSize = True
        Me.optShowSplashChk.Location = New System.Drawing.Point(21, 29)
        Me.optShowSplashChk.Name = "optShowSplashChk"
        Me.optShowSplashChk.Size = New System.Drawing.Size(88, 17)
        Me.optShowSplashChk.TabIndex = 0
        Me.optShowSplashChk.Text = "Show Splash"
        Me.optShowSplashChk.UseVisualStyleBackColor = True
        '
        'OKBtn
        '
        Me.OKBtn.Location = New System.Drawing.Point(52, 367)
        Me.OKBtn.Name = "OKBtn"
        Me.OKBtn.Size = New System.Drawing.Size(111, 27)
        Me.OKBtn.TabIndex = 3
        Me.OKBtn.Text = "OK"
        Me.OKBtn.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Location = New System.Drawing.Point(216, 367)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(111, 27)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'LRBackLbl1
        '
        Me.LRBackLbl1.AutoSize = True
        Me.LRBackLbl1.Location = New System.Drawing.Point(12, 40)
        Me.LRBackLbl1.Name = "LRBackLbl1"
        Me.LRBackLbl1.Size = New System.Drawing.Size(118, 13)
        Me.LRBackLbl1.TabIndex = 3
        Me.LRBackLbl1.Text = "Left Right Back Colour"
        '
        'LRBackLbl2
        '
        Me.LRBackLbl2.AutoSize = True
        Me.LRBackLbl2.Location = New System.Drawing.Point(12, 71)
        Me.LRBackLbl2.Name = "LRBackLbl2"
        Me.LRBackLbl2.Size = New System.Drawing.Size(118, 13)
        Me.LRBackLbl2.TabIndex = 4
        Me.LRBackLbl2.Text = "Left Right Check Colour"
        '
        'LRBackBtn1
        '
        Me.LRBackBtn1.Location = New System.Drawing.Point(136, 32)
        Me.LRBackBtn1.Name = "LRBackBtn1"
        Me.LRBackBtn1.Size = New System.Drawing.Size(60, 28)
        Me.LRBackBtn1.TabIndex = 0
        Me.LRBackBtn1.UseVisualStyleBackColor = True
        '
        'LRBackBtn2
        '
        Me.LRBackBtn2.Location = New System.Drawing.Point(136, 63)
        Me.LRBackBtn2.Name = "LRBackBtn2"
        Me.LRBackBtn2.Size = New System.Drawing.Size(60, 28)
        Me.LRBackBtn2.TabIndex = 1
        Me.LRBackBtn2.UseVisualStyleBackColor = True
        '
        'DLGroupBox
        '
        Me.DLGroupBox.Controls.Add(Me.CheckedFontBtn)
        Me.DLGroupBox.Controls.Add(Me.CheckedFontLbl)
        Me.DLGroupBox.Controls.Add(Me.CheckedFontTitleLbl)
        Me.DLGroupBox.Controls.Add(Me.SelFontBtn)
        Me.DLGroupBox.Controls.Add(Me.ListFontLbl)
        Me.DLGroupBox.Controls.Add(Me.ListFontTitleLbl)
        Me.DLGroupBox.Controls.Add(Me.LRBackBtn2)
        Me.DLGroupBox.Controls.Add(Me.LRBackLbl1)
        Me.DLGroupBox.Controls.Add(Me.LRBackBtn1)
        Me.DLGroupBox.Controls.Add(Me.LRBackLbl2)
        Me.DLGroupBox.Location = New System.Drawing.Point(12, 186)
        Me.DLGroupBox.Name = "DLGroupBox"
        Me.DLGroupBox.Size = New System.Drawing.Size(368, 158)
        Me.DLGroupBox.TabIndex = 2
        Me.DLGroupBox.TabStop = False
        Me.DLGroupBox.Text = "Data Lists Settings"
        '
        'CheckedFontBtn
        '
        Me.CheckedFontBtn.Image = CType(resources.GetObject("CheckedFontBtn.Image"), System.Drawing.Image)
        Me.CheckedFontBtn.Location = New System.Drawing.Point(136, 125)
        Me.CheckedFontBtn.Name = "CheckedFontBtn"
        Me.CheckedFontBtn.Size = New System.Drawing.Size(28, 21)
        Me.CheckedFontBtn.TabIndex = 3
        Me.CheckedFontBtn.UseVisualStyleBackColor = True
        '
        'CheckedFontLbl
        '
        Me.CheckedFontLbl.AutoSize = True
        Me.CheckedFontLbl.Location = New System.Drawing.Point(170, 129)
        Me.CheckedFontLbl.Name = "CheckedFontLbl"
        Me.CheckedFontLbl.Size = New System.Drawing.Size(70, 13)
        Me.CheckedFontLbl.TabIndex = 50
        Me.CheckedFontLbl.Text = "Label Font"
        '
        'CheckedFontTitleLbl
        '
        Me.CheckedFontTitleLbl.BackColor = System.Drawing.Color.Transparent
        Me.CheckedFontTitleLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckedFontTitleLbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedFontTitleLbl.ForeColor = System.Drawing.Color.Black
        Me.CheckedFontTitleLbl.Location = New System.Drawing.Point(6, 130)
        Me.CheckedFontTitleLbl.Name = "lbl2"
        Me.CheckedFontTitleLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckedFontTitleLbl.Size = New System.Drawing.Size(122, 13)
        Me.CheckedFontTitleLbl.TabIndex = 49
        Me.CheckedFontTitleLbl.Text = "Checked Files Label Font"
        Me.CheckedFontTitleLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SelFontBtn
        '
        Me.SelFontBtn.Image = CType(resources.GetObject("SelFontBtn.Image"), System.Drawing.Image)
        Me.SelFontBtn.Location = New System.Drawing.Point(136, 99)
        Me.SelFontBtn.Name = "SelFontBtn"
        Me.SelFontBtn.Size = New System.Drawing.Size(28, 21)
        Me.SelFontBtn.TabIndex = 2
        Me.SelFontBtn.UseVisualStyleBackColor = True
        '
        'ListFontLbl
        '
        Me.ListFontLbl.AutoSize = True
        Me.ListFontLbl.Location = New System.Drawing.Point(170, 103)
        Me.ListFontLbl.Name = "ListFontLbl"
        Me.ListFontLbl.Size = New System.Drawing.Size(70, 13)
        Me.ListFontLbl.TabIndex = 47
        Me.ListFontLbl.Text = "Label Font"
        '
        'ListFontTitleLbl
        '
        Me.ListFontTitleLbl.BackColor = System.Drawing.Color.Transparent
        Me.ListFontTitleLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListFontTitleLbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListFontTitleLbl.ForeColor = System.Drawing.Color.Black
        Me.ListFontTitleLbl.Location = New System.Drawing.Point(6, 103)
        Me.ListFontTitleLbl.Name = "Lbl1"
        Me.ListFontTitleLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListFontTitleLbl.Size = New System.Drawing.Size(122, 13)
        Me.ListFontTitleLbl.TabIndex = 46
        Me.ListFontTitleLbl.Text = "All Files Label Font"
        Me.ListFontTitleLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FileOpsGroupBox
        '
        Me.FileOpsGroupBox.Controls.Add(Me.HashTypeCombo)
        Me.FileOpsGroupBox.Controls.Add(Me.HashTypeLbl)
        Me.FileOpsGroupBox.Location = New System.Drawing.Point(12, 99)
        Me.FileOpsGroupBox.Name = "GroupBox1"
        Me.FileOpsGroupBox.Size = New System.Drawing.Size(368, 81)
        Me.FileOpsGroupBox.TabIndex = 1
        Me.FileOpsGroupBox.TabStop = False
        Me.FileOpsGroupBox.Text = "File Operations"
        '
        'HashTypeCombo
        '
        Me.HashTypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HashTypeCombo.FormattingEnabled = True
        Me.HashTypeCombo.Location = New System.Drawing.Point(156, 31)
        Me.HashTypeCombo.Name = "HashTypeCombo"
        Me.HashTypeCombo.Size = New System.Drawing.Size(183, 21)
        Me.HashTypeCombo.TabIndex = 1
        '
        'HashTypeLbl
        '
        Me.HashTypeLbl.AutoSize = True
        Me.HashTypeLbl.Location = New System.Drawing.Point(18, 31)
        Me.HashTypeLbl.Name = "HashTypeLbl"
        Me.HashTypeLbl.Size = New System.Drawing.Size(132, 13)
        Me.HashTypeLbl.TabIndex = 0
        Me.HashTypeLbl.Text = "Hash Algorithm to use: "
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(393, 415)
        Me.Controls.Add(Me.FileOpsGroupBox)
        Me.Controls.Add(Me.DLGroupBox)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OKBtn)
        Me.Controls.Add(Me.GenGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.GenGroupBox.ResumeLayout(False)
        Me.GenGroupBox.PerformLayout()
        Me.DLGroupBox.ResumeLayout(False)
        Me.DLGroupBox.PerformLayout()
        Me.FileOpsGroupBox.ResumeLayout(False)
        Me.FileOpsGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GenGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents OKBtn As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents LRBackLbl1 As System.Windows.Forms.Label
    Friend WithEvents LRBackLbl2 As System.Windows.Forms.Label
    Friend WithEvents optShowSplashChk As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents LRBackBtn1 As System.Windows.Forms.Button
    Friend WithEvents LRBackBtn2 As System.Windows.Forms.Button
    Friend WithEvents DLGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents optConfirmExit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckedFontBtn As System.Windows.Forms.Button
    Friend WithEvents CheckedFontLbl As System.Windows.Forms.Label
    Public WithEvents CheckedFontTitleLbl As System.Windows.Forms.Label
    Friend WithEvents SelFontBtn As System.Windows.Forms.Button
    Friend WithEvents ListFontLbl As System.Windows.Forms.Label
    Public WithEvents ListFontTitleLbl As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents FileOpsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents HashTypeLbl As System.Windows.Forms.Label
    Friend WithEvents HashTypeCombo As System.Windows.Forms.ComboBox
End Class
