<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFlashcards
    Inherits System.Windows.Forms.Form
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtAnswer As System.Windows.Forms.TextBox
	Public WithEvents txtQuestion As System.Windows.Forms.TextBox
	Public WithEvents btnShowAnswer As Glass.GlassButton
	Public WithEvents btnCorrect As Glass.GlassButton
	Public WithEvents btnWrong As Glass.GlassButton
	Public WithEvents btnClose As Glass.GlassButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtAnswer = New System.Windows.Forms.TextBox
        Me.txtQuestion = New System.Windows.Forms.TextBox
        Me.btnShowAnswer = New Glass.GlassButton
        Me.btnCorrect = New Glass.GlassButton
        Me.btnWrong = New Glass.GlassButton
        Me.btnClose = New Glass.GlassButton
        Me.GlassButton1 = New Glass.GlassButton
        Me.lblQuestion = New System.Windows.Forms.Label
        Me.lblAnswer = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtAnswer
        '
        Me.txtAnswer.AcceptsReturn = True
        Me.txtAnswer.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnswer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnswer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnswer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnswer.Location = New System.Drawing.Point(264, 24)
        Me.txtAnswer.MaxLength = 0
        Me.txtAnswer.Multiline = True
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnswer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAnswer.Size = New System.Drawing.Size(249, 129)
        Me.txtAnswer.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtAnswer, "")
        '
        'txtQuestion
        '
        Me.txtQuestion.AcceptsReturn = True
        Me.txtQuestion.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuestion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuestion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuestion.Location = New System.Drawing.Point(8, 24)
        Me.txtQuestion.MaxLength = 0
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Size = New System.Drawing.Size(249, 129)
        Me.txtQuestion.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtQuestion, "")
        '
        'btnShowAnswer
        '
        Me.btnShowAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowAnswer.BackColor = System.Drawing.SystemColors.Control
        Me.btnShowAnswer.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnShowAnswer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAnswer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShowAnswer.GlowColor = System.Drawing.Color.Orange
        Me.btnShowAnswer.Location = New System.Drawing.Point(8, 195)
        Me.btnShowAnswer.Name = "btnShowAnswer"
        Me.btnShowAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnShowAnswer.Size = New System.Drawing.Size(165, 45)
        Me.btnShowAnswer.TabIndex = 3
        Me.btnShowAnswer.Text = "Show &Answer"
        Me.ToolTip1.SetToolTip(Me.btnShowAnswer, "Show the answer of the question displayed")
        '
        'btnCorrect
        '
        Me.btnCorrect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCorrect.BackColor = System.Drawing.SystemColors.Control
        Me.btnCorrect.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCorrect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCorrect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCorrect.GlowColor = System.Drawing.Color.Orange
        Me.btnCorrect.Location = New System.Drawing.Point(197, 194)
        Me.btnCorrect.Name = "btnCorrect"
        Me.btnCorrect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCorrect.Size = New System.Drawing.Size(101, 49)
        Me.btnCorrect.TabIndex = 4
        Me.btnCorrect.Text = "&Next"
        Me.ToolTip1.SetToolTip(Me.btnCorrect, "Update progress when the answer is correct")
        '
        'btnWrong
        '
        Me.btnWrong.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnWrong.BackColor = System.Drawing.SystemColors.Control
        Me.btnWrong.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnWrong.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWrong.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnWrong.GlowColor = System.Drawing.Color.Orange
        Me.btnWrong.Location = New System.Drawing.Point(304, 195)
        Me.btnWrong.Name = "btnWrong"
        Me.btnWrong.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnWrong.Size = New System.Drawing.Size(101, 48)
        Me.btnWrong.TabIndex = 5
        Me.btnWrong.Text = "&Incorrect"
        Me.ToolTip1.SetToolTip(Me.btnWrong, "Update progress when the answer is wrong")
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.GlowColor = System.Drawing.Color.Orange
        Me.btnClose.Location = New System.Drawing.Point(480, 195)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(69, 48)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this dialog box")
        '
        'GlassButton1
        '
        Me.GlassButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GlassButton1.BackColor = System.Drawing.SystemColors.Control
        Me.GlassButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GlassButton1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GlassButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GlassButton1.GlowColor = System.Drawing.Color.Orange
        Me.GlassButton1.Location = New System.Drawing.Point(411, 0)
        Me.GlassButton1.Name = "GlassButton1"
        Me.GlassButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GlassButton1.Size = New System.Drawing.Size(151, 22)
        Me.GlassButton1.TabIndex = 8
        Me.GlassButton1.Text = "Show as &Flash Cards"
        Me.ToolTip1.SetToolTip(Me.GlassButton1, "Show the questions as flash cards")
        '
        'lblQuestion
        '
        Me.lblQuestion.BackColor = System.Drawing.Color.Transparent
        Me.lblQuestion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQuestion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuestion.Location = New System.Drawing.Point(8, 1)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuestion.Size = New System.Drawing.Size(141, 21)
        Me.lblQuestion.TabIndex = 20
        Me.lblQuestion.Text = "Question:"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAnswer
        '
        Me.lblAnswer.BackColor = System.Drawing.Color.Transparent
        Me.lblAnswer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnswer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnswer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAnswer.Location = New System.Drawing.Point(268, 1)
        Me.lblAnswer.Name = "lblAnswer"
        Me.lblAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnswer.Size = New System.Drawing.Size(137, 22)
        Me.lblAnswer.TabIndex = 22
        Me.lblAnswer.Text = "Answer:"
        Me.lblAnswer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmFlashcards
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(561, 255)
        Me.Controls.Add(Me.txtAnswer)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.GlassButton1)
        Me.Controls.Add(Me.lblAnswer)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.btnShowAnswer)
        Me.Controls.Add(Me.btnCorrect)
        Me.Controls.Add(Me.btnWrong)
        Me.Controls.Add(Me.btnClose)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(286, 233)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(533, 250)
        Me.Name = "frmFlashcards"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Study Questions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Public WithEvents GlassButton1 As Glass.GlassButton
    Public WithEvents lblQuestion As System.Windows.Forms.Label
    Public WithEvents lblAnswer As System.Windows.Forms.Label
End Class
