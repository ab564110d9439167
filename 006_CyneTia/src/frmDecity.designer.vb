<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDecity
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal e As Boolean)
		If e AndAlso Not components Is Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(e)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtScore As System.Windows.Forms.TextBox
	Public WithEvents btnHelp As Glass.GlassButton
	Public WithEvents lblOnTopOfFrame1 As System.Windows.Forms.Label
	Public WithEvents Timer2 As System.Windows.Forms.Timer
	Public WithEvents tmrGameLoop As System.Windows.Forms.Timer
	Public WithEvents btnSinglePlayer As Glass.GlassButton
	Public WithEvents txtChat As System.Windows.Forms.TextBox
	Public WithEvents txtMessages As System.Windows.Forms.TextBox
	Public WithEvents btnMultiPlayerJoin As Glass.GlassButton
	Public WithEvents btnMultiplayerHost As Glass.GlassButton
	Public WithEvents mouseY As System.Windows.Forms.TextBox
	Public WithEvents mouseX As System.Windows.Forms.TextBox
	Public WithEvents gameArea As System.Windows.Forms.PictureBox
	Public WithEvents btnFireMissile As Glass.GlassButton
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDecity))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.txtScore = New System.Windows.Forms.TextBox
Me.txtChat = New System.Windows.Forms.TextBox
Me.txtMessages = New System.Windows.Forms.TextBox
Me.btnJoinByIP = New Glass.GlassButton
Me.btnHelp = New Glass.GlassButton
Me.btnSinglePlayer = New Glass.GlassButton
Me.btnMultiplayerHost = New Glass.GlassButton
Me.btnMultiPlayerJoin = New Glass.GlassButton
Me.btnFireMissile = New Glass.GlassButton
Me.lblOnTopOfFrame1 = New System.Windows.Forms.Label
Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
Me.tmrGameLoop = New System.Windows.Forms.Timer(Me.components)
Me.mouseY = New System.Windows.Forms.TextBox
Me.mouseX = New System.Windows.Forms.TextBox
Me.lstServers = New System.Windows.Forms.ListBox
Me.pnlMainMenu = New System.Windows.Forms.Panel
Me.pnlGame = New System.Windows.Forms.Panel
Me.gameArea = New System.Windows.Forms.PictureBox
Me.Panel1 = New System.Windows.Forms.Panel
Me.lblLives = New System.Windows.Forms.Label
Me.lblLevel = New System.Windows.Forms.Label
Me.lblMoney = New System.Windows.Forms.Label
Me.lblScore = New System.Windows.Forms.Label
Me.lblMisses = New System.Windows.Forms.Label
Me.lblHits = New System.Windows.Forms.Label
Me.PictureBox1 = New System.Windows.Forms.PictureBox
Me.picShield = New System.Windows.Forms.PictureBox
Me.PictureBox2 = New System.Windows.Forms.PictureBox
Me.PictureBox3 = New System.Windows.Forms.PictureBox
Me.pnlMainMenu.SuspendLayout
Me.pnlGame.SuspendLayout
CType(Me.gameArea,System.ComponentModel.ISupportInitialize).BeginInit
Me.Panel1.SuspendLayout
CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.picShield,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).BeginInit
Me.SuspendLayout
'
'ToolTip1
'
Me.ToolTip1.IsBalloon = true
'
'txtScore
'
Me.txtScore.AcceptsReturn = true
Me.txtScore.BackColor = System.Drawing.SystemColors.Window
Me.txtScore.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtScore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.txtScore.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtScore.Location = New System.Drawing.Point(808, 8)
Me.txtScore.MaxLength = 0
Me.txtScore.Multiline = true
Me.txtScore.Name = "txtScore"
Me.txtScore.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtScore.Size = New System.Drawing.Size(105, 433)
Me.txtScore.TabIndex = 5
Me.ToolTip1.SetToolTip(Me.txtScore, "Others scores")
'
'txtChat
'
Me.txtChat.AcceptsReturn = true
Me.txtChat.BackColor = System.Drawing.SystemColors.Window
Me.txtChat.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtChat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.txtChat.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtChat.Location = New System.Drawing.Point(8, 728)
Me.txtChat.MaxLength = 0
Me.txtChat.Name = "txtChat"
Me.txtChat.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtChat.Size = New System.Drawing.Size(905, 20)
Me.txtChat.TabIndex = 3
Me.txtChat.Text = "EMOTE AND CLICK TO CHAT. "
Me.ToolTip1.SetToolTip(Me.txtChat, "Click on the form and press space bar to type messages to other players, press enter to send")
'
'txtMessages
'
Me.txtMessages.AcceptsReturn = true
Me.txtMessages.BackColor = System.Drawing.SystemColors.Window
Me.txtMessages.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtMessages.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.txtMessages.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtMessages.Location = New System.Drawing.Point(8, 584)
Me.txtMessages.MaxLength = 0
Me.txtMessages.Multiline = true
Me.txtMessages.Name = "txtMessages"
Me.txtMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.txtMessages.Size = New System.Drawing.Size(905, 137)
Me.txtMessages.TabIndex = 10
Me.ToolTip1.SetToolTip(Me.txtMessages, "Messages received")
'
'btnJoinByIP
'
Me.btnJoinByIP.BackColor = System.Drawing.SystemColors.Control
Me.btnJoinByIP.Cursor = System.Windows.Forms.Cursors.Default
Me.btnJoinByIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.btnJoinByIP.ForeColor = System.Drawing.SystemColors.ControlText
Me.btnJoinByIP.GlowColor = System.Drawing.Color.Orange
Me.btnJoinByIP.Location = New System.Drawing.Point(605, 59)
Me.btnJoinByIP.Name = "btnJoinByIP"
Me.btnJoinByIP.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.btnJoinByIP.Size = New System.Drawing.Size(151, 31)
Me.btnJoinByIP.TabIndex = 22
Me.btnJoinByIP.Text = "Host By  IP"
Me.ToolTip1.SetToolTip(Me.btnJoinByIP, "Opens a menu to join an online game by IP address")
'
'btnHelp
'
Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Default
Me.btnHelp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
Me.btnHelp.GlowColor = System.Drawing.Color.Orange
Me.btnHelp.Location = New System.Drawing.Point(664, 252)
Me.btnHelp.Name = "btnHelp"
Me.btnHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.btnHelp.Size = New System.Drawing.Size(92, 56)
Me.btnHelp.TabIndex = 13
Me.btnHelp.Text = "Help"
Me.ToolTip1.SetToolTip(Me.btnHelp, "Displays the instructions online - Help file must be in the same folder as this p"& _
        "rogram")
'
'btnSinglePlayer
'
Me.btnSinglePlayer.BackColor = System.Drawing.SystemColors.Control
Me.btnSinglePlayer.Cursor = System.Windows.Forms.Cursors.Default
Me.btnSinglePlayer.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.btnSinglePlayer.ForeColor = System.Drawing.SystemColors.ControlText
Me.btnSinglePlayer.GlowColor = System.Drawing.Color.Orange
Me.btnSinglePlayer.Location = New System.Drawing.Point(146, 28)
Me.btnSinglePlayer.Name = "btnSinglePlayer"
Me.btnSinglePlayer.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.btnSinglePlayer.Size = New System.Drawing.Size(160, 153)
Me.btnSinglePlayer.TabIndex = 0
Me.btnSinglePlayer.Text = "Play Single Game"
Me.ToolTip1.SetToolTip(Me.btnSinglePlayer, "Play single user game")
'
'btnMultiplayerHost
'
Me.btnMultiplayerHost.BackColor = System.Drawing.SystemColors.Control
Me.btnMultiplayerHost.Cursor = System.Windows.Forms.Cursors.Default
Me.btnMultiplayerHost.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.btnMultiplayerHost.ForeColor = System.Drawing.SystemColors.ControlText
Me.btnMultiplayerHost.GlowColor = System.Drawing.Color.Orange
Me.btnMultiplayerHost.Location = New System.Drawing.Point(605, 150)
Me.btnMultiplayerHost.Name = "btnMultiplayerHost"
Me.btnMultiplayerHost.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.btnMultiplayerHost.Size = New System.Drawing.Size(151, 31)
Me.btnMultiplayerHost.TabIndex = 2
Me.btnMultiplayerHost.Text = "Host Online Game"
Me.ToolTip1.SetToolTip(Me.btnMultiplayerHost, "First player should host game and other players should join ")
'
'btnMultiPlayerJoin
'
Me.btnMultiPlayerJoin.BackColor = System.Drawing.SystemColors.Control
Me.btnMultiPlayerJoin.Cursor = System.Windows.Forms.Cursors.Default
Me.btnMultiPlayerJoin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.btnMultiPlayerJoin.ForeColor = System.Drawing.SystemColors.ControlText
Me.btnMultiPlayerJoin.GlowColor = System.Drawing.Color.Orange
Me.btnMultiPlayerJoin.Location = New System.Drawing.Point(605, 23)
Me.btnMultiPlayerJoin.Name = "btnMultiPlayerJoin"
Me.btnMultiPlayerJoin.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.btnMultiPlayerJoin.Size = New System.Drawing.Size(151, 30)
Me.btnMultiPlayerJoin.TabIndex = 1
Me.btnMultiPlayerJoin.Text = "Join under LAN"
Me.ToolTip1.SetToolTip(Me.btnMultiPlayerJoin, "Opens a menu to join an online game by IP address")
'
'btnFireMissile
'
Me.btnFireMissile.BackColor = System.Drawing.Color.Green
Me.btnFireMissile.Cursor = System.Windows.Forms.Cursors.Default
Me.btnFireMissile.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.btnFireMissile.ForeColor = System.Drawing.Color.Yellow
Me.btnFireMissile.GlowColor = System.Drawing.Color.Orange
Me.btnFireMissile.Location = New System.Drawing.Point(808, 448)
Me.btnFireMissile.Name = "btnFireMissile"
Me.btnFireMissile.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.btnFireMissile.Size = New System.Drawing.Size(105, 129)
Me.btnFireMissile.TabIndex = 4
Me.btnFireMissile.Text = "Public Missile"
Me.ToolTip1.SetToolTip(Me.btnFireMissile, "Send a missile to all players if you have lots of money - get it?")
'
'lblOnTopOfFrame1
'
Me.lblOnTopOfFrame1.BackColor = System.Drawing.Color.Black
Me.lblOnTopOfFrame1.Cursor = System.Windows.Forms.Cursors.Default
Me.lblOnTopOfFrame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.lblOnTopOfFrame1.ForeColor = System.Drawing.Color.White
Me.lblOnTopOfFrame1.Location = New System.Drawing.Point(14, 184)
Me.lblOnTopOfFrame1.Name = "lblOnTopOfFrame1"
Me.lblOnTopOfFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblOnTopOfFrame1.Size = New System.Drawing.Size(761, 226)
Me.lblOnTopOfFrame1.TabIndex = 12
Me.lblOnTopOfFrame1.Text = resources.GetString("lblOnTopOfFrame1.Text")
'
'Timer2
'
Me.Timer2.Interval = 40000
'
'tmrGameLoop
'
'
'mouseY
'
Me.mouseY.AcceptsReturn = true
Me.mouseY.BackColor = System.Drawing.SystemColors.Window
Me.mouseY.Cursor = System.Windows.Forms.Cursors.IBeam
Me.mouseY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.mouseY.ForeColor = System.Drawing.SystemColors.WindowText
Me.mouseY.Location = New System.Drawing.Point(864, 552)
Me.mouseY.MaxLength = 0
Me.mouseY.Name = "mouseY"
Me.mouseY.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.mouseY.Size = New System.Drawing.Size(41, 20)
Me.mouseY.TabIndex = 8
Me.mouseY.Text = ""
Me.mouseY.Visible = false
'
'mouseX
'
Me.mouseX.AcceptsReturn = true
Me.mouseX.BackColor = System.Drawing.SystemColors.Window
Me.mouseX.Cursor = System.Windows.Forms.Cursors.IBeam
Me.mouseX.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.mouseX.ForeColor = System.Drawing.SystemColors.WindowText
Me.mouseX.Location = New System.Drawing.Point(816, 552)
Me.mouseX.MaxLength = 0
Me.mouseX.Name = "mouseX"
Me.mouseX.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.mouseX.Size = New System.Drawing.Size(41, 20)
Me.mouseX.TabIndex = 7
Me.mouseX.Text = "0"
Me.mouseX.Visible = false
'
'lstServers
'
Me.lstServers.BackColor = System.Drawing.Color.DimGray
Me.lstServers.ForeColor = System.Drawing.Color.Yellow
Me.lstServers.FormattingEnabled = true
Me.lstServers.ItemHeight = 14
Me.lstServers.Location = New System.Drawing.Point(402, 23)
Me.lstServers.Name = "lstServers"
Me.lstServers.Size = New System.Drawing.Size(197, 158)
Me.lstServers.TabIndex = 21
'
'pnlMainMenu
'
Me.pnlMainMenu.Controls.Add(Me.btnJoinByIP)
Me.pnlMainMenu.Controls.Add(Me.btnHelp)
Me.pnlMainMenu.Controls.Add(Me.lstServers)
Me.pnlMainMenu.Controls.Add(Me.lblOnTopOfFrame1)
Me.pnlMainMenu.Controls.Add(Me.btnSinglePlayer)
Me.pnlMainMenu.Controls.Add(Me.btnMultiplayerHost)
Me.pnlMainMenu.Controls.Add(Me.btnMultiPlayerJoin)
Me.pnlMainMenu.Location = New System.Drawing.Point(0, 0)
Me.pnlMainMenu.Name = "pnlMainMenu"
Me.pnlMainMenu.Size = New System.Drawing.Size(790, 441)
Me.pnlMainMenu.TabIndex = 22
'
'pnlGame
'
Me.pnlGame.BackgroundImage = My.Resources.metalpatchwork
Me.pnlGame.Controls.Add(Me.pnlMainMenu)
Me.pnlGame.Controls.Add(Me.gameArea)
Me.pnlGame.Location = New System.Drawing.Point(0, 0)
Me.pnlGame.Name = "pnlGame"
Me.pnlGame.Size = New System.Drawing.Size(790, 567)
Me.pnlGame.TabIndex = 23
'
'gameArea
'
Me.gameArea.BackColor = System.Drawing.Color.Black
Me.gameArea.Cursor = System.Windows.Forms.Cursors.Cross
Me.gameArea.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.gameArea.ForeColor = System.Drawing.SystemColors.ControlText
Me.gameArea.Location = New System.Drawing.Point(17, 21)
Me.gameArea.Name = "gameArea"
Me.gameArea.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.gameArea.Size = New System.Drawing.Size(753, 420)
Me.gameArea.TabIndex = 6
Me.gameArea.TabStop = false
'
'Panel1
'
Me.Panel1.BackgroundImage = My.Resources.decityButtons
Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
Me.Panel1.Controls.Add(Me.lblLives)
Me.Panel1.Controls.Add(Me.lblLevel)
Me.Panel1.Controls.Add(Me.lblMoney)
Me.Panel1.Controls.Add(Me.lblScore)
Me.Panel1.Controls.Add(Me.lblMisses)
Me.Panel1.Controls.Add(Me.lblHits)
Me.Panel1.Controls.Add(Me.PictureBox1)
Me.Panel1.Controls.Add(Me.picShield)
Me.Panel1.Controls.Add(Me.PictureBox2)
Me.Panel1.Controls.Add(Me.PictureBox3)
Me.Panel1.Location = New System.Drawing.Point(0, 440)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(790, 127)
Me.Panel1.TabIndex = 20
'
'lblLives
'
Me.lblLives.BackColor = System.Drawing.Color.Transparent
Me.lblLives.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.lblLives.ForeColor = System.Drawing.Color.Black
Me.lblLives.Location = New System.Drawing.Point(708, 53)
Me.lblLives.Name = "lblLives"
Me.lblLives.Size = New System.Drawing.Size(56, 57)
Me.lblLives.TabIndex = 25
Me.lblLives.Text = "m"
Me.lblLives.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblLevel
'
Me.lblLevel.BackColor = System.Drawing.Color.Transparent
Me.lblLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.lblLevel.ForeColor = System.Drawing.Color.Black
Me.lblLevel.Location = New System.Drawing.Point(641, 53)
Me.lblLevel.Name = "lblLevel"
Me.lblLevel.Size = New System.Drawing.Size(56, 57)
Me.lblLevel.TabIndex = 24
Me.lblLevel.Text = "m"
Me.lblLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblMoney
'
Me.lblMoney.BackColor = System.Drawing.Color.Transparent
Me.lblMoney.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.lblMoney.ForeColor = System.Drawing.Color.Black
Me.lblMoney.Location = New System.Drawing.Point(499, 93)
Me.lblMoney.Name = "lblMoney"
Me.lblMoney.Size = New System.Drawing.Size(105, 20)
Me.lblMoney.TabIndex = 23
Me.lblMoney.Text = "m"
Me.lblMoney.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblScore
'
Me.lblScore.BackColor = System.Drawing.Color.Transparent
Me.lblScore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.lblScore.ForeColor = System.Drawing.Color.Black
Me.lblScore.Location = New System.Drawing.Point(499, 32)
Me.lblScore.Name = "lblScore"
Me.lblScore.Size = New System.Drawing.Size(105, 20)
Me.lblScore.TabIndex = 22
Me.lblScore.Text = "m"
Me.lblScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblMisses
'
Me.lblMisses.BackColor = System.Drawing.Color.Transparent
Me.lblMisses.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.lblMisses.ForeColor = System.Drawing.Color.Black
Me.lblMisses.Location = New System.Drawing.Point(421, 79)
Me.lblMisses.Name = "lblMisses"
Me.lblMisses.Size = New System.Drawing.Size(39, 20)
Me.lblMisses.TabIndex = 21
Me.lblMisses.Text = "m"
Me.lblMisses.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblHits
'
Me.lblHits.BackColor = System.Drawing.Color.Transparent
Me.lblHits.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.lblHits.ForeColor = System.Drawing.Color.Black
Me.lblHits.Location = New System.Drawing.Point(422, 45)
Me.lblHits.Name = "lblHits"
Me.lblHits.Size = New System.Drawing.Size(39, 20)
Me.lblHits.TabIndex = 20
Me.lblHits.Text = "m"
Me.lblHits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'PictureBox1
'
Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"),System.Drawing.Image)
Me.PictureBox1.Location = New System.Drawing.Point(160, 81)
Me.PictureBox1.Name = "PictureBox1"
Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
Me.PictureBox1.TabIndex = 16
Me.PictureBox1.TabStop = false
'
'picShield
'
Me.picShield.Image = My.Resources.shield
Me.picShield.Location = New System.Drawing.Point(5, 4)
Me.picShield.Name = "picShield"
Me.picShield.Size = New System.Drawing.Size(120, 117)
Me.picShield.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.picShield.TabIndex = 19
Me.picShield.TabStop = false
'
'PictureBox2
'
Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"),System.Drawing.Image)
Me.PictureBox2.Location = New System.Drawing.Point(214, 81)
Me.PictureBox2.Name = "PictureBox2"
Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
Me.PictureBox2.TabIndex = 17
Me.PictureBox2.TabStop = false
'
'PictureBox3
'
Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"),System.Drawing.Image)
Me.PictureBox3.Location = New System.Drawing.Point(270, 81)
Me.PictureBox3.Name = "PictureBox3"
Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
Me.PictureBox3.TabIndex = 18
Me.PictureBox3.TabStop = false
'
'frmDecity
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 14!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.Black
Me.ClientSize = New System.Drawing.Size(284, 262)
Me.Controls.Add(Me.Panel1)
Me.Controls.Add(Me.txtScore)
Me.Controls.Add(Me.txtChat)
Me.Controls.Add(Me.txtMessages)
Me.Controls.Add(Me.mouseY)
Me.Controls.Add(Me.mouseX)
Me.Controls.Add(Me.btnFireMissile)
Me.Controls.Add(Me.pnlGame)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
Me.KeyPreview = true
Me.MaximizeBox = false
Me.MinimizeBox = false
Me.Name = "frmDecity"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "Moon Base Alpha"
Me.pnlMainMenu.ResumeLayout(false)
Me.pnlGame.ResumeLayout(false)
CType(Me.gameArea,System.ComponentModel.ISupportInitialize).EndInit
Me.Panel1.ResumeLayout(false)
Me.Panel1.PerformLayout
CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.picShield,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).EndInit
Me.ResumeLayout(false)
Me.PerformLayout

End Sub
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Friend WithEvents picShield As System.Windows.Forms.PictureBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblLives As System.Windows.Forms.Label
	Friend WithEvents lblLevel As System.Windows.Forms.Label
	Friend WithEvents lblMoney As System.Windows.Forms.Label
	Friend WithEvents lblScore As System.Windows.Forms.Label
	Friend WithEvents lblMisses As System.Windows.Forms.Label
	Friend WithEvents lblHits As System.Windows.Forms.Label
	Friend WithEvents lstServers As System.Windows.Forms.ListBox
	Friend WithEvents pnlMainMenu As System.Windows.Forms.Panel
	Public WithEvents btnJoinByIP As Glass.GlassButton
	Friend WithEvents pnlGame As System.Windows.Forms.Panel
End Class
