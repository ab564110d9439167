<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmQuickStart
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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
	Public WithEvents btnOpen As Glass.GlassButton
    Public WithEvents btnAdd As Glass.GlassButton
    Public WithEvents btnDownload As Glass.GlassButton
    Public WithEvents btnOk2 As Glass.GlassButton
    Public WithEvents btnDemo As Glass.GlassButton
    Public WithEvents btnNext As Glass.GlassButton
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _unfPage_0 As System.Windows.Forms.Panel
    Public WithEvents btnGuides As Glass.GlassButton
    Public WithEvents btnHelp As Glass.GlassButton
    Public WithEvents btnShare As Glass.GlassButton
    Public WithEvents btnStudySheet As Glass.GlassButton
    Public WithEvents btnMatching As Glass.GlassButton
    Public WithEvents btnDigital As Glass.GlassButton
    Public WithEvents btnMultipleChoice As Glass.GlassButton
    Public WithEvents btnOk3 As Glass.GlassButton
    Public WithEvents btnNext2 As Glass.GlassButton
    Public WithEvents btnBack As Glass.GlassButton
    Public WithEvents lblStudy As System.Windows.Forms.Label
    Public WithEvents _unfPage_1 As System.Windows.Forms.Panel
    Public WithEvents btnTriva As Glass.GlassButton
    Public WithEvents btnYourGames As Glass.GlassButton
    Public WithEvents btnMathPractice As Glass.GlassButton
    Public WithEvents btnDecity As Glass.GlassButton
    Public WithEvents btnTunnel As Glass.GlassButton
    Public WithEvents btnPingPong As Glass.GlassButton
    Public WithEvents btnMaze As Glass.GlassButton
    Public WithEvents btnBack2 As Glass.GlassButton
    Public WithEvents btnOk4 As Glass.GlassButton
    Public WithEvents lblFun As System.Windows.Forms.Label
    Public WithEvents _unfPage_2 As System.Windows.Forms.Panel
    Public WithEvents chkTips As System.Windows.Forms.CheckBox
    Public WithEvents _Text1_0 As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickStart))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOpen = New Glass.GlassButton
        Me.btnAdd = New Glass.GlassButton
        Me.btnDownload = New Glass.GlassButton
        Me.btnGuides = New Glass.GlassButton
        Me.btnHelp = New Glass.GlassButton
        Me.btnShare = New Glass.GlassButton
        Me.btnStudySheet = New Glass.GlassButton
        Me.btnMatching = New Glass.GlassButton
        Me.btnDigital = New Glass.GlassButton
        Me.btnMultipleChoice = New Glass.GlassButton
        Me.btnTriva = New Glass.GlassButton
        Me.btnYourGames = New Glass.GlassButton
        Me.btnMathPractice = New Glass.GlassButton
        Me.btnDecity = New Glass.GlassButton
        Me.btnTunnel = New Glass.GlassButton
        Me.btnPingPong = New Glass.GlassButton
        Me.btnMaze = New Glass.GlassButton
        Me.btnOk2 = New Glass.GlassButton
        Me.btnNext = New Glass.GlassButton
        Me.btnOk3 = New Glass.GlassButton
        Me.btnNext2 = New Glass.GlassButton
        Me.btnBack = New Glass.GlassButton
        Me.btnBack2 = New Glass.GlassButton
        Me.btnOk4 = New Glass.GlassButton
        Me.chkTips = New System.Windows.Forms.CheckBox
        Me._unfPage_0 = New System.Windows.Forms.Panel
        Me.btnDemo = New Glass.GlassButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me._unfPage_1 = New System.Windows.Forms.Panel
        Me.lblStudy = New System.Windows.Forms.Label
        Me._unfPage_2 = New System.Windows.Forms.Panel
        Me.lblFun = New System.Windows.Forms.Label
        Me._Text1_0 = New System.Windows.Forms.TextBox
        Me._unfPage_0.SuspendLayout()
        Me._unfPage_1.SuspendLayout()
        Me._unfPage_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnOpen
        '
        Me.btnOpen.BackColor = System.Drawing.SystemColors.Control
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOpen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOpen.GlowColor = System.Drawing.Color.Orange
        Me.btnOpen.Location = New System.Drawing.Point(0, 88)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOpen.Size = New System.Drawing.Size(241, 41)
        Me.btnOpen.TabIndex = 3
        Me.btnOpen.Text = "Open"
        Me.ToolTip1.SetToolTip(Me.btnOpen, "Open One Of The Practice Games, Or Click START FOR NEW GAME, Then Click On OPEN")
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.GlowColor = System.Drawing.Color.Orange
        Me.btnAdd.Location = New System.Drawing.Point(0, 136)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd.Size = New System.Drawing.Size(113, 73)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Start Make New Game")
        '
        'btnDownload
        '
        Me.btnDownload.BackColor = System.Drawing.SystemColors.Control
        Me.btnDownload.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDownload.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDownload.GlowColor = System.Drawing.Color.Orange
        Me.btnDownload.Location = New System.Drawing.Point(120, 136)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDownload.Size = New System.Drawing.Size(121, 73)
        Me.btnDownload.TabIndex = 1
        Me.btnDownload.Text = "Download"
        Me.ToolTip1.SetToolTip(Me.btnDownload, "Download Games, For Customers In Our Monthly Mind Stimulator Program")
        '
        'btnGuides
        '
        Me.btnGuides.BackColor = System.Drawing.SystemColors.Control
        Me.btnGuides.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnGuides.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuides.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGuides.GlowColor = System.Drawing.Color.Orange
        Me.btnGuides.Location = New System.Drawing.Point(128, 176)
        Me.btnGuides.Name = "btnGuides"
        Me.btnGuides.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnGuides.Size = New System.Drawing.Size(113, 33)
        Me.btnGuides.TabIndex = 16
        Me.btnGuides.Text = "Guides"
        Me.ToolTip1.SetToolTip(Me.btnGuides, "Step By Step Guides, For All Functions And Or Features")
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp.GlowColor = System.Drawing.Color.Orange
        Me.btnHelp.Location = New System.Drawing.Point(128, 149)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHelp.Size = New System.Drawing.Size(113, 25)
        Me.btnHelp.TabIndex = 15
        Me.btnHelp.Text = "Help For Parts"
        Me.ToolTip1.SetToolTip(Me.btnHelp, "On-line Help")
        '
        'btnShare
        '
        Me.btnShare.BackColor = System.Drawing.SystemColors.Control
        Me.btnShare.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnShare.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShare.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShare.GlowColor = System.Drawing.Color.Orange
        Me.btnShare.Location = New System.Drawing.Point(0, 88)
        Me.btnShare.Name = "btnShare"
        Me.btnShare.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnShare.Size = New System.Drawing.Size(113, 57)
        Me.btnShare.TabIndex = 12
        Me.btnShare.Text = "Share"
        Me.ToolTip1.SetToolTip(Me.btnShare, "Share Your Games With All Other CyneTia/JC Game Players, Via Email")
        '
        'btnStudySheet
        '
        Me.btnStudySheet.BackColor = System.Drawing.SystemColors.Control
        Me.btnStudySheet.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStudySheet.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStudySheet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStudySheet.GlowColor = System.Drawing.Color.Orange
        Me.btnStudySheet.Location = New System.Drawing.Point(0, 152)
        Me.btnStudySheet.Name = "btnStudySheet"
        Me.btnStudySheet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStudySheet.Size = New System.Drawing.Size(113, 41)
        Me.btnStudySheet.TabIndex = 14
        Me.btnStudySheet.Text = "Study Sheet"
        Me.ToolTip1.SetToolTip(Me.btnStudySheet, "Build Study Sheet")
        '
        'btnMatching
        '
        Me.btnMatching.BackColor = System.Drawing.SystemColors.Control
        Me.btnMatching.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMatching.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMatching.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMatching.GlowColor = System.Drawing.Color.Orange
        Me.btnMatching.Location = New System.Drawing.Point(128, 88)
        Me.btnMatching.Name = "btnMatching"
        Me.btnMatching.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMatching.Size = New System.Drawing.Size(113, 57)
        Me.btnMatching.TabIndex = 13
        Me.btnMatching.Text = "Matching"
        Me.ToolTip1.SetToolTip(Me.btnMatching, "Games That Require You To Click On Right Answer")
        '
        'btnDigital
        '
        Me.btnDigital.BackColor = System.Drawing.SystemColors.Control
        Me.btnDigital.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDigital.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDigital.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDigital.GlowColor = System.Drawing.Color.Orange
        Me.btnDigital.Location = New System.Drawing.Point(0, 40)
        Me.btnDigital.Name = "btnDigital"
        Me.btnDigital.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDigital.Size = New System.Drawing.Size(113, 41)
        Me.btnDigital.TabIndex = 10
        Me.btnDigital.Text = "Digital"
        Me.ToolTip1.SetToolTip(Me.btnDigital, "Enter Missing Digit")
        '
        'btnMultipleChoice
        '
        Me.btnMultipleChoice.BackColor = System.Drawing.SystemColors.Control
        Me.btnMultipleChoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMultipleChoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMultipleChoice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMultipleChoice.GlowColor = System.Drawing.Color.Orange
        Me.btnMultipleChoice.Location = New System.Drawing.Point(128, 40)
        Me.btnMultipleChoice.Name = "btnMultipleChoice"
        Me.btnMultipleChoice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMultipleChoice.Size = New System.Drawing.Size(113, 41)
        Me.btnMultipleChoice.TabIndex = 11
        Me.btnMultipleChoice.Text = "Multiple Choice"
        Me.ToolTip1.SetToolTip(Me.btnMultipleChoice, "Generate  Multiple Choice For Test")
        '
        'btnTriva
        '
        Me.btnTriva.BackColor = System.Drawing.SystemColors.Control
        Me.btnTriva.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTriva.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTriva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTriva.GlowColor = System.Drawing.Color.Orange
        Me.btnTriva.Location = New System.Drawing.Point(1, 88)
        Me.btnTriva.Name = "btnTriva"
        Me.btnTriva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTriva.Size = New System.Drawing.Size(129, 40)
        Me.btnTriva.TabIndex = 21
        Me.btnTriva.Text = "Trivia"
        Me.ToolTip1.SetToolTip(Me.btnTriva, "Generate Trivia Game For TV")
        '
        'btnYourGames
        '
        Me.btnYourGames.BackColor = System.Drawing.SystemColors.Control
        Me.btnYourGames.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnYourGames.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYourGames.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnYourGames.GlowColor = System.Drawing.Color.Orange
        Me.btnYourGames.Location = New System.Drawing.Point(144, 48)
        Me.btnYourGames.Name = "btnYourGames"
        Me.btnYourGames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnYourGames.Size = New System.Drawing.Size(169, 57)
        Me.btnYourGames.TabIndex = 20
        Me.btnYourGames.Text = "Your Games"
        Me.ToolTip1.SetToolTip(Me.btnYourGames, "View And/Or Share Your Games On The Site")
        '
        'btnMathPractice
        '
        Me.btnMathPractice.BackColor = System.Drawing.SystemColors.Control
        Me.btnMathPractice.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMathPractice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMathPractice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMathPractice.GlowColor = System.Drawing.Color.Orange
        Me.btnMathPractice.Location = New System.Drawing.Point(144, 112)
        Me.btnMathPractice.Name = "btnMathPractice"
        Me.btnMathPractice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMathPractice.Size = New System.Drawing.Size(168, 25)
        Me.btnMathPractice.TabIndex = 22
        Me.btnMathPractice.Text = "Math Practice"
        Me.ToolTip1.SetToolTip(Me.btnMathPractice, "Generate 3 Minute Math Game")
        '
        'btnDecity
        '
        Me.btnDecity.BackColor = System.Drawing.SystemColors.Control
        Me.btnDecity.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDecity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDecity.GlowColor = System.Drawing.Color.Orange
        Me.btnDecity.Location = New System.Drawing.Point(1, 140)
        Me.btnDecity.Name = "btnDecity"
        Me.btnDecity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDecity.Size = New System.Drawing.Size(128, 26)
        Me.btnDecity.TabIndex = 23
        Me.btnDecity.Text = "Decity"
        Me.ToolTip1.SetToolTip(Me.btnDecity, "Lets You Build Your Own 3 Minute Math Game")
        '
        'btnTunnel
        '
        Me.btnTunnel.BackColor = System.Drawing.SystemColors.Control
        Me.btnTunnel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTunnel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTunnel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTunnel.GlowColor = System.Drawing.Color.Orange
        Me.btnTunnel.Location = New System.Drawing.Point(0, 176)
        Me.btnTunnel.Name = "btnTunnel"
        Me.btnTunnel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTunnel.Size = New System.Drawing.Size(128, 25)
        Me.btnTunnel.TabIndex = 25
        Me.btnTunnel.Text = "Tunnel"
        Me.ToolTip1.SetToolTip(Me.btnTunnel, "Just For Fun")
        '
        'btnPingPong
        '
        Me.btnPingPong.BackColor = System.Drawing.SystemColors.Control
        Me.btnPingPong.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPingPong.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPingPong.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPingPong.GlowColor = System.Drawing.Color.Orange
        Me.btnPingPong.Location = New System.Drawing.Point(144, 143)
        Me.btnPingPong.Name = "btnPingPong"
        Me.btnPingPong.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPingPong.Size = New System.Drawing.Size(98, 25)
        Me.btnPingPong.TabIndex = 24
        Me.btnPingPong.Text = "Ping Pong"
        Me.ToolTip1.SetToolTip(Me.btnPingPong, "Just For Fun")
        '
        'btnMaze
        '
        Me.btnMaze.BackColor = System.Drawing.SystemColors.Control
        Me.btnMaze.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMaze.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMaze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMaze.GlowColor = System.Drawing.Color.Orange
        Me.btnMaze.Location = New System.Drawing.Point(0, 48)
        Me.btnMaze.Name = "btnMaze"
        Me.btnMaze.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMaze.Size = New System.Drawing.Size(128, 25)
        Me.btnMaze.TabIndex = 19
        Me.btnMaze.Text = "Maze Game"
        Me.ToolTip1.SetToolTip(Me.btnMaze, "Make 3 Minute Maze Game")
        '
        'btnOk2
        '
        Me.btnOk2.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOk2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk2.GlowColor = System.Drawing.Color.Orange
        Me.btnOk2.Location = New System.Drawing.Point(249, 161)
        Me.btnOk2.Name = "btnOk2"
        Me.btnOk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOk2.Size = New System.Drawing.Size(77, 45)
        Me.btnOk2.TabIndex = 0
        Me.btnOk2.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.btnOk2, "Just Click Ok To Start")
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.SystemColors.Control
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNext.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNext.GlowColor = System.Drawing.Color.Orange
        Me.btnNext.Location = New System.Drawing.Point(248, 0)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNext.Size = New System.Drawing.Size(69, 29)
        Me.btnNext.TabIndex = 5
        Me.btnNext.Text = "Next"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Next")
        '
        'btnOk3
        '
        Me.btnOk3.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk3.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOk3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk3.GlowColor = System.Drawing.Color.Orange
        Me.btnOk3.Location = New System.Drawing.Point(248, 160)
        Me.btnOk3.Name = "btnOk3"
        Me.btnOk3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOk3.Size = New System.Drawing.Size(77, 45)
        Me.btnOk3.TabIndex = 7
        Me.btnOk3.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.btnOk3, "Just Click Ok To Start")
        '
        'btnNext2
        '
        Me.btnNext2.BackColor = System.Drawing.SystemColors.Control
        Me.btnNext2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNext2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNext2.GlowColor = System.Drawing.Color.Orange
        Me.btnNext2.Location = New System.Drawing.Point(248, 0)
        Me.btnNext2.Name = "btnNext2"
        Me.btnNext2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNext2.Size = New System.Drawing.Size(69, 29)
        Me.btnNext2.TabIndex = 9
        Me.btnNext2.Text = "Next"
        Me.ToolTip1.SetToolTip(Me.btnNext2, "Next")
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.SystemColors.Control
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBack.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBack.GlowColor = System.Drawing.Color.Orange
        Me.btnBack.Location = New System.Drawing.Point(168, 0)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBack.Size = New System.Drawing.Size(69, 29)
        Me.btnBack.TabIndex = 8
        Me.btnBack.Text = "Back"
        Me.ToolTip1.SetToolTip(Me.btnBack, "Back")
        '
        'btnBack2
        '
        Me.btnBack2.BackColor = System.Drawing.SystemColors.Control
        Me.btnBack2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBack2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBack2.GlowColor = System.Drawing.Color.Orange
        Me.btnBack2.Location = New System.Drawing.Point(248, 0)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBack2.Size = New System.Drawing.Size(69, 29)
        Me.btnBack2.TabIndex = 18
        Me.btnBack2.Text = "Back"
        Me.ToolTip1.SetToolTip(Me.btnBack2, "Back")
        '
        'btnOk4
        '
        Me.btnOk4.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk4.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOk4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk4.GlowColor = System.Drawing.Color.Orange
        Me.btnOk4.Location = New System.Drawing.Point(248, 161)
        Me.btnOk4.Name = "btnOk4"
        Me.btnOk4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOk4.Size = New System.Drawing.Size(77, 45)
        Me.btnOk4.TabIndex = 17
        Me.btnOk4.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.btnOk4, "Just Click Ok To Start")
        '
        'chkTips
        '
        Me.chkTips.BackColor = System.Drawing.Color.Transparent
        Me.chkTips.Checked = True
        Me.chkTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTips.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTips.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTips.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTips.Location = New System.Drawing.Point(152, 216)
        Me.chkTips.Name = "chkTips"
        Me.chkTips.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTips.Size = New System.Drawing.Size(177, 17)
        Me.chkTips.TabIndex = 6
        Me.chkTips.Text = "Show Quick Start On Load"
        Me.ToolTip1.SetToolTip(Me.chkTips, "Uncheck To Turn Of Intro Start")
        Me.chkTips.UseVisualStyleBackColor = False
        '
        '_unfPage_0
        '
        Me._unfPage_0.BackColor = System.Drawing.Color.Transparent
        Me._unfPage_0.Controls.Add(Me.btnOpen)
        Me._unfPage_0.Controls.Add(Me.btnAdd)
        Me._unfPage_0.Controls.Add(Me.btnDownload)
        Me._unfPage_0.Controls.Add(Me.btnOk2)
        Me._unfPage_0.Controls.Add(Me.btnDemo)
        Me._unfPage_0.Controls.Add(Me.btnNext)
        Me._unfPage_0.Controls.Add(Me.Label3)
        Me._unfPage_0.Controls.Add(Me.Label4)
        Me._unfPage_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._unfPage_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._unfPage_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._unfPage_0.Location = New System.Drawing.Point(0, 0)
        Me._unfPage_0.Name = "_unfPage_0"
        Me._unfPage_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._unfPage_0.Size = New System.Drawing.Size(329, 209)
        Me._unfPage_0.TabIndex = 27
        '
        'btnDemo
        '
        Me.btnDemo.BackColor = System.Drawing.SystemColors.Control
        Me.btnDemo.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDemo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDemo.GlowColor = System.Drawing.Color.Orange
        Me.btnDemo.Location = New System.Drawing.Point(249, 88)
        Me.btnDemo.Name = "btnDemo"
        Me.btnDemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDemo.Size = New System.Drawing.Size(77, 45)
        Me.btnDemo.TabIndex = 4
        Me.btnDemo.Text = "Help"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(209, 33)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Make New"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(309, 49)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Open Existing Game From The List, Or Click On New Game And Then On Start"
        '
        '_unfPage_1
        '
        Me._unfPage_1.BackColor = System.Drawing.Color.Transparent
        Me._unfPage_1.Controls.Add(Me.btnGuides)
        Me._unfPage_1.Controls.Add(Me.btnHelp)
        Me._unfPage_1.Controls.Add(Me.btnShare)
        Me._unfPage_1.Controls.Add(Me.btnStudySheet)
        Me._unfPage_1.Controls.Add(Me.btnMatching)
        Me._unfPage_1.Controls.Add(Me.btnDigital)
        Me._unfPage_1.Controls.Add(Me.btnMultipleChoice)
        Me._unfPage_1.Controls.Add(Me.btnOk3)
        Me._unfPage_1.Controls.Add(Me.btnNext2)
        Me._unfPage_1.Controls.Add(Me.btnBack)
        Me._unfPage_1.Controls.Add(Me.lblStudy)
        Me._unfPage_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._unfPage_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._unfPage_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._unfPage_1.Location = New System.Drawing.Point(352, 0)
        Me._unfPage_1.Name = "_unfPage_1"
        Me._unfPage_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._unfPage_1.Size = New System.Drawing.Size(329, 209)
        Me._unfPage_1.TabIndex = 30
        '
        'lblStudy
        '
        Me.lblStudy.BackColor = System.Drawing.Color.Transparent
        Me.lblStudy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStudy.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStudy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStudy.Location = New System.Drawing.Point(8, 0)
        Me.lblStudy.Name = "lblStudy"
        Me.lblStudy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStudy.Size = New System.Drawing.Size(153, 33)
        Me.lblStudy.TabIndex = 32
        Me.lblStudy.Text = "Make Games"
        '
        '_unfPage_2
        '
        Me._unfPage_2.BackColor = System.Drawing.Color.Transparent
        Me._unfPage_2.Controls.Add(Me.btnTriva)
        Me._unfPage_2.Controls.Add(Me.btnYourGames)
        Me._unfPage_2.Controls.Add(Me.btnMathPractice)
        Me._unfPage_2.Controls.Add(Me.btnDecity)
        Me._unfPage_2.Controls.Add(Me.btnTunnel)
        Me._unfPage_2.Controls.Add(Me.btnPingPong)
        Me._unfPage_2.Controls.Add(Me.btnMaze)
        Me._unfPage_2.Controls.Add(Me.btnBack2)
        Me._unfPage_2.Controls.Add(Me.btnOk4)
        Me._unfPage_2.Controls.Add(Me.lblFun)
        Me._unfPage_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._unfPage_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._unfPage_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._unfPage_2.Location = New System.Drawing.Point(696, 0)
        Me._unfPage_2.Name = "_unfPage_2"
        Me._unfPage_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._unfPage_2.Size = New System.Drawing.Size(329, 209)
        Me._unfPage_2.TabIndex = 31
        '
        'lblFun
        '
        Me.lblFun.BackColor = System.Drawing.Color.Transparent
        Me.lblFun.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFun.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFun.Location = New System.Drawing.Point(0, 0)
        Me.lblFun.Name = "lblFun"
        Me.lblFun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFun.Size = New System.Drawing.Size(273, 33)
        Me.lblFun.TabIndex = 33
        Me.lblFun.Text = "Just For Fun"
        '
        '_Text1_0
        '
        Me._Text1_0.AcceptsReturn = True
        Me._Text1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Text1_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Text1_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Text1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text1_0.Location = New System.Drawing.Point(800, 352)
        Me._Text1_0.MaxLength = 0
        Me._Text1_0.Multiline = True
        Me._Text1_0.Name = "_Text1_0"
        Me._Text1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text1_0.Size = New System.Drawing.Size(217, 209)
        Me._Text1_0.TabIndex = 26
        Me._Text1_0.Text = resources.GetString("_Text1_0.Text")
        Me._Text1_0.Visible = False
        '
        'frmQuickStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1056, 237)
        Me.Controls.Add(Me._unfPage_0)
        Me.Controls.Add(Me._unfPage_1)
        Me.Controls.Add(Me._unfPage_2)
        Me.Controls.Add(Me.chkTips)
        Me.Controls.Add(Me._Text1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuickStart"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Quick Start - It Is Fun Time To Play"
        Me._unfPage_0.ResumeLayout(False)
        Me._unfPage_1.ResumeLayout(False)
        Me._unfPage_2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
