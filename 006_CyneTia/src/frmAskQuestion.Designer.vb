<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAskQuestion
#Region "이 코드는 Windows Form 디자이너에서 필요합니다."

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
      MyBase.Dispose(disposing)
    End Sub

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.txtAnswer = New System.Windows.Forms.TextBox()
    Me.btnClose = New Glass.GlassButton()
    Me.lblQuestion = New System.Windows.Forms.TextBox()
    Me.btnExitCyneTia = New Glass.GlassButton()
    Me.lblTitle = New System.Windows.Forms.Label()
    Me.lblEnter = New System.Windows.Forms.Label()
    Me.btnHint = New Glass.GlassButton()
    Me.SuspendLayout()
    '
    'ToolTip1
    '
    Me.ToolTip1.IsBalloon = True
    '
    'txtAnswer
    '
    Me.txtAnswer.AcceptsReturn = True
    Me.txtAnswer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.txtAnswer.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtAnswer.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtAnswer.Font = New System.Drawing.Font("email", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAnswer.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtAnswer.Location = New System.Drawing.Point(8, 280)
    Me.txtAnswer.MaxLength = 0
    Me.txtAnswer.Multiline = True
    Me.txtAnswer.Name = "nswer"
    Me.txtAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtAnswer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtAnswer.Size = New System.Drawing.Size(561, 73)
    Me.txtAnswer.TabIndex = 0
    Me.ToolTip1.SetToolTip(Me.txtAnswer, "email")
    '
    'btnClose
    '
    Me.btnClose.BackColor = System.Drawing.SystemColors.Control
    Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnClose.Font = New System.Drawing.Font("email", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnClose.GlowColor = System.Drawing.Color.Orange
    Me.btnClose.Location = New System.Drawing.Point(504, 368)
    Me.btnClose.Name = "close"
    Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnClose.Size = New System.Drawing.Size(61, 45)
    Me.btnClose.TabIndex = 1
    Me.btnClose.Text = "OK"
    Me.ToolTip1.SetToolTip(Me.btnClose, "email")
    '
    'lblQuestion
    '
    Me.lblQuestion.AcceptsReturn = True
    Me.lblQuestion.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
    Me.lblQuestion.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lblQuestion.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.lblQuestion.Font = New System.Drawing.Font("voice", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblQuestion.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblQuestion.Location = New System.Drawing.Point(8, 48)
    Me.lblQuestion.MaxLength = 0
    Me.lblQuestion.Multiline = True
    Me.lblQuestion.Name = "lblQuestion"
    Me.lblQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.lblQuestion.Size = New System.Drawing.Size(561, 225)
    Me.lblQuestion.TabIndex = 5
    '
    'btnExitCyneTia
    '
    Me.btnExitCyneTia.BackColor = System.Drawing.SystemColors.Control
    Me.btnExitCyneTia.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnExitCyneTia.Font = New System.Drawing.Font("email", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExitCyneTia.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnExitCyneTia.GlowColor = System.Drawing.Color.Orange
    Me.btnExitCyneTia.Location = New System.Drawing.Point(304, 368)
    Me.btnExitCyneTia.Name = "btnExitCyneTia"
    Me.btnExitCyneTia.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnExitCyneTia.Size = New System.Drawing.Size(93, 45)
    Me.btnExitCyneTia.TabIndex = 2
    Me.btnExitCyneTia.Text = "Exit CyneTia"
    Me.btnExitCyneTia.Visible = False
    '
    'lblTitle
    '
    Me.lblTitle.BackColor = System.Drawing.Color.Transparent
    Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblTitle.Font = New System.Drawing.Font("voice", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitle.ForeColor = System.Drawing.Color.Black
    Me.lblTitle.Location = New System.Drawing.Point(8, 8)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTitle.Size = New System.Drawing.Size(281, 33)
    Me.lblTitle.TabIndex = 4
    Me.lblTitle.Text = "lblTitle"
    '
    'lblEnter
    '
    Me.lblEnter.BackColor = System.Drawing.Color.Transparent
    Me.lblEnter.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblEnter.Font = New System.Drawing.Font("voice", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblEnter.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblEnter.Location = New System.Drawing.Point(42, 392)
    Me.lblEnter.Name = "lblEnter"
    Me.lblEnter.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblEnter.Size = New System.Drawing.Size(247, 21)
    Me.lblEnter.TabIndex = 3
    Me.lblEnter.Text = ""
    '
    'btnHint
    '
    Me.btnHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnHint.BackColor = System.Drawing.Color.DarkGray
    Me.btnHint.ForeColor = System.Drawing.Color.Black
    Me.btnHint.GlowColor = System.Drawing.Color.Orange
    Me.btnHint.Location = New System.Drawing.Point(403, 384)
    Me.btnHint.Name = "btnHint"
    Me.btnHint.Size = New System.Drawing.Size(77, 29)
    Me.btnHint.TabIndex = 32
    Me.btnHint.Text = "Hint"
    '
    'frmAskQuestion
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(576, 417)
    Me.ControlBox = False
    Me.Controls.Add(Me.btnHint)
    Me.Controls.Add(Me.lblQuestion)
    Me.Controls.Add(Me.txtAnswer)
    Me.Controls.Add(Me.btnExitCyneTia)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.lblTitle)
    Me.Controls.Add(Me.lblEnter)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("voice", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
    Me.Location = New System.Drawing.Point(4, 22)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmAskQuestion"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "frmAskQuestion"
    Me.TopMost = True
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region
  Public WithEvents lblQuestion As System.Windows.Forms.TextBox
  Public WithEvents txtAnswer As System.Windows.Forms.TextBox
  Public WithEvents btnExitCyneTia As Glass.GlassButton
  Public WithEvents btnClose As Glass.GlassButton
  Public WithEvents lblTitle As System.Windows.Forms.Label
  Public WithEvents lblEnter As System.Windows.Forms.Label
  Friend WithEvents btnHint As Glass.GlassButton
End Class
