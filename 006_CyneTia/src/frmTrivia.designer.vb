<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrivia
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
        Me.components = New System.ComponentModel.Container()
        Me.lstServers = New System.Windows.Forms.ListBox()
        Me.lblHostsAvailable = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.txtConsole = New System.Windows.Forms.TextBox()
        Me.txtChat = New System.Windows.Forms.TextBox()
        Me.pnlGame = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblLastAnswer = New System.Windows.Forms.Label()
        Me.lblLastQuestion = New System.Windows.Forms.Label()
        Me.txtAnswer = New System.Windows.Forms.TextBox()
        Me.txtQuestion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tmrCountdown = New System.Windows.Forms.Timer(Me.components)
        Me.pnlCountDown = New System.Windows.Forms.Panel()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstScores = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtMaxQuestions = New System.Windows.Forms.TextBox()
        Me.lblMaxQ = New System.Windows.Forms.Label()
        Me.lblCover = New System.Windows.Forms.Label()
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.lstBigScore = New System.Windows.Forms.ListBox()
        Me.btnScoreScreen = New Glass.GlassButton()
        Me.btnJoinByIP = New Glass.GlassButton()
        Me.btnHost = New Glass.GlassButton()
        Me.btnJoinName = New Glass.GlassButton()
        Me.btnStart = New Glass.GlassButton()
        Me.pnlGame.SuspendLayout()
        Me.pnlCountDown.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlScore.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstServers
        '
        Me.lstServers.FormattingEnabled = True
        Me.lstServers.Location = New System.Drawing.Point(12, 40)
        Me.lstServers.Name = "lstServers"
        Me.lstServers.Size = New System.Drawing.Size(338, 160)
        Me.lstServers.TabIndex = 0
        '
        'lblHostsAvailable
        '
        Me.lblHostsAvailable.AutoSize = True
        Me.lblHostsAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblHostsAvailable.Location = New System.Drawing.Point(12, 21)
        Me.lblHostsAvailable.Name = "lblHostsAvailable"
        Me.lblHostsAvailable.Size = New System.Drawing.Size(80, 13)
        Me.lblHostsAvailable.TabIndex = 1
        Me.lblHostsAvailable.Text = "Hosts Available:"
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.BackColor = System.Drawing.Color.Transparent
        Me.lblIP.Location = New System.Drawing.Point(14, 203)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(95, 13)
        Me.lblIP.TabIndex = 26
        Me.lblIP.Text = "External Host IP:"
        '
        'txtConsole
        '
        Me.txtConsole.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConsole.Location = New System.Drawing.Point(12, 19)
        Me.txtConsole.Multiline = True
        Me.txtConsole.Name = "txtConsole"
        Me.txtConsole.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtConsole.Size = New System.Drawing.Size(685, 86)
        Me.txtConsole.TabIndex = 28
        '
        'txtChat
        '
        Me.txtChat.Location = New System.Drawing.Point(12, 111)
        Me.txtChat.Multiline = True
        Me.txtChat.Name = "txtChat"
        Me.txtChat.Size = New System.Drawing.Size(685, 20)
        Me.txtChat.TabIndex = 29
        '
        'pnlGame
        '
        Me.pnlGame.Controls.Add(Me.Label9)
        Me.pnlGame.Controls.Add(Me.Label8)
        Me.pnlGame.Controls.Add(Me.lblLastAnswer)
        Me.pnlGame.Controls.Add(Me.lblLastQuestion)
        Me.pnlGame.Controls.Add(Me.txtAnswer)
        Me.pnlGame.Controls.Add(Me.txtQuestion)
        Me.pnlGame.Controls.Add(Me.Label5)
        Me.pnlGame.Location = New System.Drawing.Point(12, 9)
        Me.pnlGame.Name = "pnlGame"
        Me.pnlGame.Size = New System.Drawing.Size(696, 384)
        Me.pnlGame.TabIndex = 30
        Me.pnlGame.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(358, 268)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Last Answer:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Last Question:"
        '
        'lblLastAnswer
        '
        Me.lblLastAnswer.Location = New System.Drawing.Point(358, 296)
        Me.lblLastAnswer.Name = "lblLastAnswer"
        Me.lblLastAnswer.Size = New System.Drawing.Size(332, 92)
        Me.lblLastAnswer.TabIndex = 34
        Me.lblLastAnswer.Text = "-"
        '
        'lblLastQuestion
        '
        Me.lblLastQuestion.Location = New System.Drawing.Point(6, 296)
        Me.lblLastQuestion.Name = "lblLastQuestion"
        Me.lblLastQuestion.Size = New System.Drawing.Size(332, 92)
        Me.lblLastQuestion.TabIndex = 33
        Me.lblLastQuestion.Text = "-"
        '
        'txtAnswer
        '
        Me.txtAnswer.Location = New System.Drawing.Point(6, 231)
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(687, 20)
        Me.txtAnswer.TabIndex = 31
        '
        'txtQuestion
        '
        Me.txtQuestion.AcceptsReturn = True
        Me.txtQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuestion.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.txtQuestion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQuestion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuestion.Font = New System.Drawing.Font("Segoe UI Light", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuestion.Location = New System.Drawing.Point(5, 3)
        Me.txtQuestion.MaxLength = 0
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Size = New System.Drawing.Size(688, 204)
        Me.txtQuestion.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 215)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Answer"
        '
        'tmrCountdown
        '
        Me.tmrCountdown.Interval = 1000
        '
        'pnlCountDown
        '
        Me.pnlCountDown.Controls.Add(Me.lblCount)
        Me.pnlCountDown.Controls.Add(Me.Label4)
        Me.pnlCountDown.Controls.Add(Me.Label3)
        Me.pnlCountDown.Location = New System.Drawing.Point(6, 3)
        Me.pnlCountDown.Name = "pnlCountDown"
        Me.pnlCountDown.Size = New System.Drawing.Size(702, 271)
        Me.pnlCountDown.TabIndex = 31
        Me.pnlCountDown.Visible = False
        '
        'lblCount
        '
        Me.lblCount.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCount.Font = New System.Drawing.Font("Segoe UI Light", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(210, 81)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(283, 109)
        Me.lblCount.TabIndex = 2
        Me.lblCount.Text = "5"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(278, 206)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 47)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "SECONDS"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(125, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(453, 47)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "NEXT QUESTION IS COMING UP"
        '
        'lstScores
        '
        Me.lstScores.FormattingEnabled = True
        Me.lstScores.Location = New System.Drawing.Point(720, 154)
        Me.lstScores.Name = "lstScores"
        Me.lstScores.Size = New System.Drawing.Size(152, 394)
        Me.lstScores.TabIndex = 33
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtChat)
        Me.GroupBox1.Controls.Add(Me.txtConsole)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 410)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(702, 140)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Info Console && Text Chat"
        '
        'txtMaxQuestions
        '
        Me.txtMaxQuestions.Location = New System.Drawing.Point(720, 48)
        Me.txtMaxQuestions.Name = "txtMaxQuestions"
        Me.txtMaxQuestions.Size = New System.Drawing.Size(152, 20)
        Me.txtMaxQuestions.TabIndex = 35
        Me.txtMaxQuestions.Text = "30"
        Me.txtMaxQuestions.Visible = False
        '
        'lblMaxQ
        '
        Me.lblMaxQ.AutoSize = True
        Me.lblMaxQ.Location = New System.Drawing.Point(722, 12)
        Me.lblMaxQ.Name = "lblMaxQ"
        Me.lblMaxQ.Size = New System.Drawing.Size(140, 26)
        Me.lblMaxQ.TabIndex = 36
        Me.lblMaxQ.Text = "How many questions will" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be in this game?"
        Me.lblMaxQ.Visible = False
        '
        'lblCover
        '
        Me.lblCover.Font = New System.Drawing.Font("Segoe UI Symbol", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCover.Location = New System.Drawing.Point(714, 8)
        Me.lblCover.Name = "lblCover"
        Me.lblCover.Size = New System.Drawing.Size(158, 143)
        Me.lblCover.TabIndex = 37
        Me.lblCover.Text = "Play!"
        Me.lblCover.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlScore
        '
        Me.pnlScore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScore.Controls.Add(Me.lstBigScore)
        Me.pnlScore.Location = New System.Drawing.Point(4, 4)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(351, 61)
        Me.pnlScore.TabIndex = 38
        Me.pnlScore.Visible = False
        '
        'lstBigScore
        '
        Me.lstBigScore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstBigScore.Font = New System.Drawing.Font("Segoe UI Light", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBigScore.FormattingEnabled = True
        Me.lstBigScore.ItemHeight = 86
        Me.lstBigScore.Location = New System.Drawing.Point(8, 8)
        Me.lstBigScore.Name = "lstBigScore"
        Me.lstBigScore.Size = New System.Drawing.Size(329, 4)
        Me.lstBigScore.TabIndex = 0
        '
        'btnScoreScreen
        '
        Me.btnScoreScreen.BackColor = System.Drawing.SystemColors.Control
        Me.btnScoreScreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnScoreScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScoreScreen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnScoreScreen.GlowColor = System.Drawing.Color.Orange
        Me.btnScoreScreen.Location = New System.Drawing.Point(356, 132)
        Me.btnScoreScreen.Name = "btnScoreScreen"
        Me.btnScoreScreen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnScoreScreen.Size = New System.Drawing.Size(151, 31)
        Me.btnScoreScreen.TabIndex = 27
        Me.btnScoreScreen.Text = "Score Screen"
        '
        'btnJoinByIP
        '
        Me.btnJoinByIP.BackColor = System.Drawing.SystemColors.Control
        Me.btnJoinByIP.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnJoinByIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJoinByIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJoinByIP.GlowColor = System.Drawing.Color.Orange
        Me.btnJoinByIP.Location = New System.Drawing.Point(356, 78)
        Me.btnJoinByIP.Name = "btnJoinByIP"
        Me.btnJoinByIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnJoinByIP.Size = New System.Drawing.Size(151, 31)
        Me.btnJoinByIP.TabIndex = 25
        Me.btnJoinByIP.Text = "Join Game By IP"
        '
        'btnHost
        '
        Me.btnHost.BackColor = System.Drawing.SystemColors.Control
        Me.btnHost.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHost.GlowColor = System.Drawing.Color.Orange
        Me.btnHost.Location = New System.Drawing.Point(356, 169)
        Me.btnHost.Name = "btnHost"
        Me.btnHost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHost.Size = New System.Drawing.Size(151, 31)
        Me.btnHost.TabIndex = 24
        Me.btnHost.Text = "Host Game"
        '
        'btnJoinName
        '
        Me.btnJoinName.BackColor = System.Drawing.SystemColors.Control
        Me.btnJoinName.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnJoinName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJoinName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJoinName.GlowColor = System.Drawing.Color.Orange
        Me.btnJoinName.Location = New System.Drawing.Point(356, 42)
        Me.btnJoinName.Name = "btnJoinName"
        Me.btnJoinName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnJoinName.Size = New System.Drawing.Size(151, 30)
        Me.btnJoinName.TabIndex = 23
        Me.btnJoinName.Text = "Join Game By Name"
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.Green
        Me.btnStart.Font = New System.Drawing.Font("Segoe UI Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.GlowColor = System.Drawing.Color.Orange
        Me.btnStart.Location = New System.Drawing.Point(720, 78)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(152, 70)
        Me.btnStart.TabIndex = 37
        Me.btnStart.Text = "START"
        Me.btnStart.Visible = False
        '
        'frmTrivia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(525, 223)
        Me.Controls.Add(Me.lblCover)
        Me.Controls.Add(Me.lblMaxQ)
        Me.Controls.Add(Me.txtMaxQuestions)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstScores)
        Me.Controls.Add(Me.btnScoreScreen)
        Me.Controls.Add(Me.lblIP)
        Me.Controls.Add(Me.btnJoinByIP)
        Me.Controls.Add(Me.btnHost)
        Me.Controls.Add(Me.btnJoinName)
        Me.Controls.Add(Me.lblHostsAvailable)
        Me.Controls.Add(Me.lstServers)
        Me.Controls.Add(Me.pnlGame)
        Me.Controls.Add(Me.pnlCountDown)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.pnlScore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmTrivia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Play Trivia"
        Me.pnlGame.ResumeLayout(false)
        Me.pnlGame.PerformLayout
        Me.pnlCountDown.ResumeLayout(false)
        Me.pnlCountDown.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.pnlScore.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lstServers As System.Windows.Forms.ListBox
    Friend WithEvents lblHostsAvailable As System.Windows.Forms.Label
    Public WithEvents btnJoinByIP As Glass.GlassButton
    Public WithEvents btnHost As Glass.GlassButton
    Public WithEvents btnJoinName As Glass.GlassButton
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Public WithEvents btnScoreScreen As Glass.GlassButton
    Friend WithEvents txtConsole As System.Windows.Forms.TextBox
    Friend WithEvents txtChat As System.Windows.Forms.TextBox
    Friend WithEvents pnlGame As System.Windows.Forms.Panel
    Public WithEvents txtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents tmrCountdown As System.Windows.Forms.Timer
    Friend WithEvents pnlCountDown As System.Windows.Forms.Panel
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAnswer As System.Windows.Forms.TextBox
    Friend WithEvents lstScores As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblLastAnswer As System.Windows.Forms.Label
    Friend WithEvents lblLastQuestion As System.Windows.Forms.Label
    Friend WithEvents txtMaxQuestions As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxQ As System.Windows.Forms.Label
    Friend WithEvents lblCover As System.Windows.Forms.Label
    Friend WithEvents btnStart As Glass.GlassButton
    Friend WithEvents pnlScore As System.Windows.Forms.Panel
    Friend WithEvents lstBigScore As System.Windows.Forms.ListBox
End Class
