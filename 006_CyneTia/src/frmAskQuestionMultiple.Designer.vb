<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAskQuestionMultiple
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		AllowExit = False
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblQuestion As System.Windows.Forms.TextBox
    Public WithEvents _optAnswer_3 As WrappingRadioButton
    Public WithEvents _optAnswer_2 As WrappingRadioButton
    Public WithEvents _optAnswer_1 As WrappingRadioButton
    Public WithEvents _optAnswer_0 As WrappingRadioButton
    Public WithEvents _lblNumber_3 As System.Windows.Forms.Label
	Public WithEvents _lblNumber_2 As System.Windows.Forms.Label
	Public WithEvents _lblNumber_1 As System.Windows.Forms.Label
	Public WithEvents _lblNumber_0 As System.Windows.Forms.Label
	Public WithEvents btnExitCyneTia As Glass.GlassButton
	Public WithEvents btnClose As Glass.GlassButton
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblEnter As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExitCyneTia = New Glass.GlassButton()
        Me.btnClose = New Glass.GlassButton()
        Me.lblQuestion = New System.Windows.Forms.TextBox()
        Me._optAnswer_3 = New WrappingRadioButton()
        Me._optAnswer_2 = New WrappingRadioButton()
        Me._optAnswer_1 = New WrappingRadioButton()
        Me._optAnswer_0 = New WrappingRadioButton()
        Me._lblNumber_3 = New System.Windows.Forms.Label()
        Me._lblNumber_2 = New System.Windows.Forms.Label()
        Me._lblNumber_1 = New System.Windows.Forms.Label()
        Me._lblNumber_0 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblEnter = New System.Windows.Forms.Label()
        Me.grpAnswer = New System.Windows.Forms.GroupBox()
        Me.pnlAnswer = New System.Windows.Forms.Panel()
        Me.btnHint = New Glass.GlassButton()
        Me.grpAnswer.SuspendLayout()
        Me.pnlAnswer.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnExitCyneTia
        '
        Me.btnExitCyneTia.BackColor = System.Drawing.SystemColors.Control
        Me.btnExitCyneTia.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnExitCyneTia.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitCyneTia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExitCyneTia.GlowColor = System.Drawing.Color.Orange
        Me.btnExitCyneTia.Location = New System.Drawing.Point(248, 480)
        Me.btnExitCyneTia.Name = "btnExitCyneTia"
        Me.btnExitCyneTia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExitCyneTia.Size = New System.Drawing.Size(149, 45)
        Me.btnExitCyneTia.TabIndex = 12
        Me.btnExitCyneTia.Text = "Clear Fields and Exit CyneTia"
        Me.ToolTip1.SetToolTip(Me.btnExitCyneTia, "Close form and exit CyneTia (return to main Alnoto screen)")
        Me.btnExitCyneTia.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.GlowColor = System.Drawing.Color.Orange
        Me.btnClose.Location = New System.Drawing.Point(504, 480)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(69, 45)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close form and exit CyneTia (return to main Alnoto screen)")
        '
        'lblQuestion
        '
        Me.lblQuestion.AcceptsReturn = True
        Me.lblQuestion.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblQuestion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblQuestion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblQuestion.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblQuestion.Location = New System.Drawing.Point(8, 32)
        Me.lblQuestion.MaxLength = 0
        Me.lblQuestion.Multiline = True
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.ReadOnly = True
        Me.lblQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblQuestion.Size = New System.Drawing.Size(561, 137)
        Me.lblQuestion.TabIndex = 11
        Me.lblQuestion.Text = "QUESTION"
        '
        '_optAnswer_3
        '
        Me._optAnswer_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._optAnswer_3.BackColor = System.Drawing.Color.Transparent
        Me._optAnswer_3.Checked = False
        Me._optAnswer_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optAnswer_3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optAnswer_3.ForeColor = System.Drawing.Color.Black
        Me._optAnswer_3.Location = New System.Drawing.Point(26, 210)
        Me._optAnswer_3.Name = "_optAnswer_3"
        Me._optAnswer_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optAnswer_3.Size = New System.Drawing.Size(2306, 13)
        Me._optAnswer_3.TabIndex = 9
        Me._optAnswer_3.UseVisualStyleBackColor = False
        '
        '_optAnswer_2
        '
        Me._optAnswer_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._optAnswer_2.BackColor = System.Drawing.Color.Transparent
        Me._optAnswer_2.Checked = False
        Me._optAnswer_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optAnswer_2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optAnswer_2.ForeColor = System.Drawing.Color.Black
        Me._optAnswer_2.Location = New System.Drawing.Point(26, 138)
        Me._optAnswer_2.Name = "_optAnswer_2"
        Me._optAnswer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optAnswer_2.Size = New System.Drawing.Size(2306, 13)
        Me._optAnswer_2.TabIndex = 8
        Me._optAnswer_2.UseVisualStyleBackColor = False
        '
        '_optAnswer_1
        '
        Me._optAnswer_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._optAnswer_1.BackColor = System.Drawing.Color.Transparent
        Me._optAnswer_1.Checked = False
        Me._optAnswer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optAnswer_1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optAnswer_1.ForeColor = System.Drawing.Color.Black
        Me._optAnswer_1.Location = New System.Drawing.Point(26, 74)
        Me._optAnswer_1.Name = "_optAnswer_1"
        Me._optAnswer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optAnswer_1.Size = New System.Drawing.Size(2306, 13)
        Me._optAnswer_1.TabIndex = 7
        Me._optAnswer_1.UseVisualStyleBackColor = False
        '
        '_optAnswer_0
        '
        Me._optAnswer_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._optAnswer_0.BackColor = System.Drawing.Color.Transparent
        Me._optAnswer_0.Checked = False
        Me._optAnswer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optAnswer_0.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optAnswer_0.ForeColor = System.Drawing.Color.Black
        Me._optAnswer_0.Location = New System.Drawing.Point(26, 10)
        Me._optAnswer_0.Name = "_optAnswer_0"
        Me._optAnswer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optAnswer_0.Size = New System.Drawing.Size(2306, 13)
        Me._optAnswer_0.TabIndex = 10
        Me._optAnswer_0.UseVisualStyleBackColor = False
        '
        '_lblNumber_3
        '
        Me._lblNumber_3.BackColor = System.Drawing.Color.Transparent
        Me._lblNumber_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNumber_3.Font = New System.Drawing.Font("Segoe UI", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNumber_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblNumber_3.Location = New System.Drawing.Point(3, 210)
        Me._lblNumber_3.Name = "_lblNumber_3"
        Me._lblNumber_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNumber_3.Size = New System.Drawing.Size(17, 33)
        Me._lblNumber_3.TabIndex = 6
        Me._lblNumber_3.Text = "D"
        '
        '_lblNumber_2
        '
        Me._lblNumber_2.BackColor = System.Drawing.Color.Transparent
        Me._lblNumber_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNumber_2.Font = New System.Drawing.Font("Segoe UI", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNumber_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblNumber_2.Location = New System.Drawing.Point(3, 138)
        Me._lblNumber_2.Name = "_lblNumber_2"
        Me._lblNumber_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNumber_2.Size = New System.Drawing.Size(17, 33)
        Me._lblNumber_2.TabIndex = 5
        Me._lblNumber_2.Text = "C"
        '
        '_lblNumber_1
        '
        Me._lblNumber_1.BackColor = System.Drawing.Color.Transparent
        Me._lblNumber_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNumber_1.Font = New System.Drawing.Font("Segoe UI", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNumber_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblNumber_1.Location = New System.Drawing.Point(3, 74)
        Me._lblNumber_1.Name = "_lblNumber_1"
        Me._lblNumber_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNumber_1.Size = New System.Drawing.Size(17, 33)
        Me._lblNumber_1.TabIndex = 4
        Me._lblNumber_1.Text = "B"
        '
        '_lblNumber_0
        '
        Me._lblNumber_0.BackColor = System.Drawing.Color.Transparent
        Me._lblNumber_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNumber_0.Font = New System.Drawing.Font("Segoe UI", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNumber_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblNumber_0.Location = New System.Drawing.Point(3, 10)
        Me._lblNumber_0.Name = "_lblNumber_0"
        Me._lblNumber_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNumber_0.Size = New System.Drawing.Size(17, 33)
        Me._lblNumber_0.TabIndex = 3
        Me._lblNumber_0.Text = "A"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(8, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(561, 33)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "TITLE"
        '
        'lblEnter
        '
        Me.lblEnter.BackColor = System.Drawing.Color.Transparent
        Me.lblEnter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnter.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnter.Location = New System.Drawing.Point(16, 512)
        Me.lblEnter.Name = "lblEnter"
        Me.lblEnter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnter.Size = New System.Drawing.Size(371, 13)
        Me.lblEnter.TabIndex = 1
        Me.lblEnter.Text = "Type the number or click the left mouse button 1 (one) time.  Then click Enter."
        '
        'grpAnswer
        '
        Me.grpAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnswer.Controls.Add(Me.pnlAnswer)
        Me.grpAnswer.Location = New System.Drawing.Point(8, 169)
        Me.grpAnswer.Name = "grpAnswer"
        Me.grpAnswer.Size = New System.Drawing.Size(559, 305)
        Me.grpAnswer.TabIndex = 14
        Me.grpAnswer.TabStop = False
        Me.grpAnswer.Text = "ANSWER"
        '
        'pnlAnswer
        '
        Me.pnlAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAnswer.AutoScroll = True
        Me.pnlAnswer.Controls.Add(Me._lblNumber_3)
        Me.pnlAnswer.Controls.Add(Me._lblNumber_2)
        Me.pnlAnswer.Controls.Add(Me._lblNumber_1)
        Me.pnlAnswer.Controls.Add(Me._optAnswer_0)
        Me.pnlAnswer.Controls.Add(Me._optAnswer_3)
        Me.pnlAnswer.Controls.Add(Me._lblNumber_0)
        Me.pnlAnswer.Controls.Add(Me._optAnswer_2)
        Me.pnlAnswer.Controls.Add(Me._optAnswer_1)
        Me.pnlAnswer.Location = New System.Drawing.Point(11, 19)
        Me.pnlAnswer.Name = "pnlAnswer"
        Me.pnlAnswer.Size = New System.Drawing.Size(542, 280)
        Me.pnlAnswer.TabIndex = 11
        '
        'btnHint
        '
        Me.btnHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHint.BackColor = System.Drawing.Color.DarkGray
        Me.btnHint.ForeColor = System.Drawing.Color.Black
        Me.btnHint.GlowColor = System.Drawing.Color.Orange
        Me.btnHint.Location = New System.Drawing.Point(403, 496)
        Me.btnHint.Name = "btnHint"
        Me.btnHint.Size = New System.Drawing.Size(77, 29)
        Me.btnHint.TabIndex = 33
        Me.btnHint.Text = "Give Hint"
        '
        'frmAskQuestionMultiple
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(579, 531)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnHint)
        Me.Controls.Add(Me.grpAnswer)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.btnExitCyneTia)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblEnter)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(4, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAskQuestionMultiple"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Start"
        Me.TopMost = True
        Me.grpAnswer.ResumeLayout(False)
        Me.pnlAnswer.ResumeLayout(False)
        Me.pnlAnswer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents grpAnswer As System.Windows.Forms.GroupBox
    Friend WithEvents pnlAnswer As System.Windows.Forms.Panel
    Friend WithEvents btnHint As Glass.GlassButton
#End Region
End Class
