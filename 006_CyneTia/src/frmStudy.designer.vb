Partial Class frmStudy
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuUpload As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDownUp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGenerateHTML As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGenerateMultiple As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHtml As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMaze As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTrivia As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDecity As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTunnel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPing As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGuess As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAddition As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSubtraction As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMultiplication As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDivision As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMixed As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMathPractice As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuYourGame As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMoreSoon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGames As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuQuickStart As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAnimated As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBasic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWebsite As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFeedback As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SupportCyneTiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents btnAddQuestWelcome As Glass.GlassButton
    Public WithEvents lblWelcome As System.Windows.Forms.Label
    Public WithEvents lblFirstStep As System.Windows.Forms.Label
    Public WithEvents lblCreateStudyFiles As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents txtAnswer As System.Windows.Forms.TextBox
    Public WithEvents tmrAutoSave As System.Windows.Forms.Timer
    Public WithEvents tmrTimes As System.Windows.Forms.Timer
    Public WithEvents tmrTip As System.Windows.Forms.Timer
    Public WithEvents txtQuestion As System.Windows.Forms.TextBox
    Public WithEvents chkEnableVoice As System.Windows.Forms.CheckBox
    Public WithEvents btnSkip As Glass.GlassButton
    Public WithEvents btnNext As Glass.GlassButton
    Public WithEvents btnVoice As Glass.GlassButton
    Public WithEvents lblQuestion As System.Windows.Forms.Label
    Public WithEvents imgStudyXlogo As System.Windows.Forms.PictureBox
    Public WithEvents prtAveryBackside As System.Drawing.Printing.PrintDocument

    'Required by the Windows Form Designer; New in frmStudy.vb calls it. The controls that the
    'code and the handlers use are created here, laid out for a 1008 x 686 client area.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPort = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCloes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuestion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFlashCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdvanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSwitch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetMastered = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFactFinder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuestionSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteCards = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAvery5388 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndividualNotecards = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFillInBlank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMultipleChoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMatching = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPractice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenerate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveStudySheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveNoteCards = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveFillInTheBlank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveMultipleChoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveMatching = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSavePracticeTests = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHtml = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenerateHTML = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenerateMultiple = New System.Windows.Forms.ToolStripMenuItem()
        Me.HangmanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WordSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGames = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaze = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTrivia = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDecity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTunnel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGuess = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMathPractice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddition = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSubtraction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMultiplication = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivision = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMixed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuYourGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMoreSoon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBasic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnimated = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOnlineHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeedback = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportCyneTiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSuperButton = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportCyneTiaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ribbon3 = New pzRibbon.jcTabControl()
        Me.tabHome = New pzRibbon.jcTabPage()
        Me.JcgFile = New pzRibbon.jcRibbonGroupBox()
        Me.jcbNew = New pzRibbon.jcRibbonButton()
        Me.jcbOpen = New pzRibbon.jcRibbonButton()
        Me.jcbSave = New pzRibbon.jcRibbonButton()
        Me.jcbSaveAs = New pzRibbon.jcRibbonButton()
        Me.jcbClose = New pzRibbon.jcRibbonButton()
        Me.jcbImport = New pzRibbon.jcRibbonButton()
        Me.jcbOptions = New pzRibbon.jcRibbonButton()
        Me.JcChangeQuestionSet = New pzRibbon.jcRibbonGroupBox()
        Me.jcbAddedit = New pzRibbon.jcRibbonButton()
        Me.jcbReverse = New pzRibbon.jcRibbonButton()
        Me.jcbReset = New pzRibbon.jcRibbonButton()
        Me.jcbShared = New pzRibbon.jcRibbonButton()
        Me.tabStudy = New pzRibbon.jcTabPage()
        Me.JcScreenStudying = New pzRibbon.jcRibbonGroupBox()
        Me.jcbFlash = New pzRibbon.jcRibbonButton()
        Me.jcbAutopilot = New pzRibbon.jcRibbonButton()
        Me.jcbNotes = New pzRibbon.jcRibbonButton()
        Me.JcStudyAids = New pzRibbon.jcRibbonGroupBox()
        Me.jcbStudySheet = New pzRibbon.jcRibbonButton()
        Me.jcbMatching = New pzRibbon.jcRibbonButton()
        Me.jcbFITB = New pzRibbon.jcRibbonButton()
        Me.jcbMutipleChoice = New pzRibbon.jcRibbonButton()
        Me.tabPrint = New pzRibbon.jcTabPage()
        Me.JcPrintTest = New pzRibbon.jcRibbonGroupBox()
        Me.jcbPrintStudySheet = New pzRibbon.jcRibbonButton()
        Me.jcbPrintFlashCards = New pzRibbon.jcRibbonButton()
        Me.jcbPrintAveryFlashCards = New pzRibbon.jcRibbonButton()
        Me.jcbPrintFITB = New pzRibbon.jcRibbonButton()
        Me.jcbPrintMCT = New pzRibbon.jcRibbonButton()
        Me.jcbPrintMatching = New pzRibbon.jcRibbonButton()
        Me.Share = New pzRibbon.jcRibbonGroupBox()
        Me.jcbWebFITB = New pzRibbon.jcRibbonButton()
        Me.jcbWebMC = New pzRibbon.jcRibbonButton()
        Me.btnHangman = New pzRibbon.jcRibbonButton()
        Me.btnWordSearch = New pzRibbon.jcRibbonButton()
        Me.tabGames = New pzRibbon.jcTabPage()
        Me.JcStudyGames = New pzRibbon.jcRibbonGroupBox()
        Me.jcbMaze = New pzRibbon.jcRibbonButton()
        Me.jcbDecity = New pzRibbon.jcRibbonButton()
        Me.jcbTrivia = New pzRibbon.jcRibbonButton()
        Me.jcbTunnel = New pzRibbon.jcRibbonButton()
        Me.jcbPingPong = New pzRibbon.jcRibbonButton()
        Me.jcbStudyWithYourGames = New pzRibbon.jcRibbonButton()
        Me.jcbMathPractice = New pzRibbon.jcRibbonButton()
        Me.tabHelp = New pzRibbon.jcTabPage()
        Me.JcHelp = New pzRibbon.jcRibbonGroupBox()
        Me.jcbHelpSystem = New pzRibbon.jcRibbonButton()
        Me.jcbQuickStart = New pzRibbon.jcRibbonButton()
        Me.jcbDemo = New pzRibbon.jcRibbonButton()
        Me.jcbAbout = New pzRibbon.jcRibbonButton()
        Me.JcOnline = New pzRibbon.jcRibbonGroupBox()
        Me.jcbWebsite = New pzRibbon.jcRibbonButton()
        Me.jcbOnline = New pzRibbon.jcRibbonButton()
        Me.jcbFeedback = New pzRibbon.jcRibbonButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnlWelcome = New System.Windows.Forms.Panel()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.lblFirstStep = New System.Windows.Forms.Label()
        Me.lblCreateStudyFiles = New System.Windows.Forms.Label()
        Me.btnAddQuestWelcome = New Glass.GlassButton()
        Me.lblSearchContent = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New Glass.GlassButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnGetAllLanguagesScript = New Glass.GlassButton()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.txtQuestion = New System.Windows.Forms.TextBox()
        Me.lblAnswer = New System.Windows.Forms.Label()
        Me.txtAnswer = New System.Windows.Forms.TextBox()
        Me.ufrMultiChoice = New System.Windows.Forms.Panel()
        Me._lblNumber_0 = New System.Windows.Forms.Label()
        Me._lblNumber_1 = New System.Windows.Forms.Label()
        Me._lblNumber_2 = New System.Windows.Forms.Label()
        Me._lblNumber_3 = New System.Windows.Forms.Label()
        Me.rbOption1 = New WrappingRadioButton()
        Me.rbOption2 = New WrappingRadioButton()
        Me.rbOption3 = New WrappingRadioButton()
        Me.rbOption4 = New WrappingRadioButton()
        Me.btnNext = New Glass.GlassButton()
        Me.btnSkip = New Glass.GlassButton()
        Me.btnHint = New Glass.GlassButton()
        Me.chkEnableVoice = New System.Windows.Forms.CheckBox()
        Me.btnVoice = New Glass.GlassButton()
        Me.btnPlayAnswers = New Glass.GlassButton()
        Me.GlassButton1 = New Glass.GlassButton()
        Me.frmStats = New System.Windows.Forms.Panel()
        Me.lblMastered2 = New System.Windows.Forms.Label()
        Me.lblMastered = New System.Windows.Forms.Label()
        Me.lblStudying2 = New System.Windows.Forms.Label()
        Me.lblStudying = New System.Windows.Forms.Label()
        Me.lblCorrectDisplay = New System.Windows.Forms.Label()
        Me.lblCorrect = New System.Windows.Forms.Label()
        Me.lblTimeLeft = New System.Windows.Forms.Label()
        Me.lblEstimated = New System.Windows.Forms.Label()
        Me.txtTip = New System.Windows.Forms.TextBox()
        Me.tmrTimes = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAutoSave = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTip = New System.Windows.Forms.Timer(Me.components)
        Me.prtQuestAnsSheet = New System.Drawing.Printing.PrintDocument()
        Me.prtNotCards = New System.Drawing.Printing.PrintDocument()
        Me.prtAnswers = New System.Drawing.Printing.PrintDocument()
        Me.prtMatching = New System.Drawing.Printing.PrintDocument()
        Me.prtMultipleChoice = New System.Drawing.Printing.PrintDocument()
        Me.prtFillInTheBlank = New System.Drawing.Printing.PrintDocument()
        Me.prtAvery = New System.Drawing.Printing.PrintDocument()
        Me.prt3x5 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.SuspendLayout()
        '
        'MainMenu1: shown only while a key is held down (frmStudy_KeyDown/KeyUp), over the ribbon's tab row
        '
        Me.mnuFile.Text = "&File"
        Me.mnuNew.Text = "&New"
        Me.mnuOpen.Text = "&Open..."
        Me.mnuSave.Text = "&Save"
        Me.mnuSaveAs.Text = "Save &As..."
        Me.mnuPrint.Text = "&Print"
        Me.mnuPort.Text = "Import/Export"
        Me.mnuImport.Text = "Import..."
        Me.mnuExport.Text = "Export..."
        Me.mnuPort.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImport, Me.mnuExport})
        Me.mnuCloes.Text = "&Close"
        Me.mnuExit.Text = "E&xit"
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.mnuPrint, Me.mnuPort, New System.Windows.Forms.ToolStripSeparator(), Me.mnuCloes, Me.mnuExit})
        Me.mnuQuestion.Text = "&Questions"
        Me.mnuAdd.Text = "Add"
        Me.mnuViewAll.Text = "View All"
        Me.mnuDelete.Text = "Delete"
        Me.mnuFlashCard.Text = "Flash Cards"
        Me.mnuAdvanced.Text = "Advanced"
        Me.mnuSwitch.Text = "Switch Questions and Answers"
        Me.mnuResetMastered.Text = "Reset Mastered"
        Me.mnuFactFinder.Text = "Fact Finder"
        Me.mnuAdvanced.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSwitch, Me.mnuResetMastered, Me.mnuFactFinder})
        Me.mnuOptions.Text = "Options..."
        Me.mnuQuestion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuViewAll, Me.mnuDelete, Me.mnuFlashCard, Me.mnuAdvanced, New System.Windows.Forms.ToolStripSeparator(), Me.mnuOptions})
        Me.mnuPrintMenu.Text = "&Print"
        Me.mnuQuestionSheet.Text = "Question Sheet"
        Me.mnuNoteCards.Text = "Note Cards"
        Me.mnuAvery5388.Text = "Avery 5388 Cards"
        Me.mnuIndividualNotecards.Text = "Individual Note Cards"
        Me.mnuFillInBlank.Text = "Fill In The Blank"
        Me.mnuMultipleChoice.Text = "Multiple Choice"
        Me.mnuMatching.Text = "Matching"
        Me.mnuPractice.Text = "Practice"
        Me.mnuPrintMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQuestionSheet, Me.mnuNoteCards, Me.mnuAvery5388, Me.mnuIndividualNotecards, Me.mnuFillInBlank, Me.mnuMultipleChoice, Me.mnuMatching, Me.mnuPractice})
        Me.mnuGenerate.Text = "&Generate"
        Me.mnuSaveStudySheet.Text = "Study Sheet"
        Me.mnuSaveNoteCards.Text = "Note Cards"
        Me.mnuSaveFillInTheBlank.Text = "Fill In The Blank"
        Me.mnuSaveMultipleChoice.Text = "Multiple Choice"
        Me.mnuSaveMatching.Text = "Matching"
        Me.mnuSavePracticeTests.Text = "Practice Tests"
        Me.mnuGenerate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveStudySheet, Me.mnuSaveNoteCards, Me.mnuSaveFillInTheBlank, Me.mnuSaveMultipleChoice, Me.mnuSaveMatching, Me.mnuSavePracticeTests})
        Me.mnuHtml.Text = "&Web"
        Me.mnuGenerateHTML.Text = "Fill In The Blank Web Test"
        Me.mnuGenerateMultiple.Text = "Multiple Choice Web Test"
        Me.HangmanToolStripMenuItem.Text = "Hangman"
        Me.WordSearchToolStripMenuItem.Text = "Word Search"
        Me.mnuHtml.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGenerateHTML, Me.mnuGenerateMultiple, Me.HangmanToolStripMenuItem, Me.WordSearchToolStripMenuItem})
        Me.mnuDownUp.Text = "&Download/Upload"
        Me.mnuDownload.Text = "Download"
        Me.mnuUpload.Text = "Upload"
        Me.mnuDownUp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDownload, Me.mnuUpload})
        Me.mnuGames.Text = "G&ames"
        Me.mnuMaze.Text = "Maze"
        Me.mnuTrivia.Text = "Trivia"
        Me.mnuDecity.Text = "Decity"
        Me.mnuTunnel.Text = "Tunnel"
        Me.mnuPing.Text = "Ping Pong"
        Me.mnuGuess.Text = "Guess"
        Me.mnuMathPractice.Text = "Math Practice"
        Me.mnuAddition.Text = "Addition"
        Me.mnuSubtraction.Text = "Subtraction"
        Me.mnuMultiplication.Text = "Multiplication"
        Me.mnuDivision.Text = "Division"
        Me.mnuMixed.Text = "Mixed"
        Me.mnuMathPractice.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddition, Me.mnuSubtraction, Me.mnuMultiplication, Me.mnuDivision, Me.mnuMixed})
        Me.mnuYourGame.Text = "Your Game"
        Me.mnuMoreSoon.Text = "More Soon"
        Me.mnuGames.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMaze, Me.mnuTrivia, Me.mnuDecity, Me.mnuTunnel, Me.mnuPing, Me.mnuGuess, Me.mnuMathPractice, Me.mnuYourGame, Me.mnuMoreSoon})
        Me.mnuHelp.Text = "&Help"
        Me.mnuBasic.Text = "Basic Help"
        Me.mnuQuickStart.Text = "Quick Start"
        Me.mnuAnimated.Text = "Animated Demo"
        Me.mnuWebsite.Text = "Website"
        Me.mnuOnlineHelp.Text = "Online Help"
        Me.mnuFeedback.Text = "Feedback"
        Me.mnuRegister.Text = "Register"
        Me.SupportCyneTiaToolStripMenuItem.Text = "Support CyneTia"
        Me.mnuAbout.Text = "About"
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBasic, Me.mnuQuickStart, Me.mnuAnimated, New System.Windows.Forms.ToolStripSeparator(), Me.mnuWebsite, Me.mnuOnlineHelp, Me.mnuFeedback, New System.Windows.Forms.ToolStripSeparator(), Me.mnuRegister, Me.SupportCyneTiaToolStripMenuItem, Me.mnuAbout})
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuQuestion, Me.mnuPrintMenu, Me.mnuGenerate, Me.mnuHtml, Me.mnuDownUp, Me.mnuGames, Me.mnuHelp})
        Me.mnuMoreSoon.Enabled = False
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Dock = System.Windows.Forms.DockStyle.None
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Visible = False
        '
        'cmsSuperButton: right click on the ribbon's tab row
        '
        Me.AboutToolStripMenuItem.Text = "About"
        Me.SupportCyneTiaToolStripMenuItem1.Text = "Support CyneTia"
        Me.cmsSuperButton.Name = "cmsSuperButton"
        Me.cmsSuperButton.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.SupportCyneTiaToolStripMenuItem1})
        '
        'ribbon3: tabs Home, Study, Print, Games, Help
        '
        '
        'tabHome
        '
        Me.tabHome.Name = "tabHome"
        Me.tabHome.Text = "Home"
        Me.jcbNew.Name = "jcbNew"
        Me.jcbNew.Text = "New"
        Me.jcbNew.Location = New System.Drawing.Point(4, 2)
        Me.jcbNew.Width = 56
        Me.jcbOpen.Name = "jcbOpen"
        Me.jcbOpen.Text = "Open"
        Me.jcbOpen.Location = New System.Drawing.Point(62, 2)
        Me.jcbOpen.Width = 56
        Me.jcbSave.Name = "jcbSave"
        Me.jcbSave.Text = "Save"
        Me.jcbSave.Location = New System.Drawing.Point(120, 2)
        Me.jcbSave.Width = 56
        Me.jcbSaveAs.Name = "jcbSaveAs"
        Me.jcbSaveAs.Text = "Save As"
        Me.jcbSaveAs.Location = New System.Drawing.Point(178, 2)
        Me.jcbSaveAs.Width = 63
        Me.jcbClose.Name = "jcbClose"
        Me.jcbClose.Text = "Close"
        Me.jcbClose.Location = New System.Drawing.Point(243, 2)
        Me.jcbClose.Width = 56
        Me.jcbImport.Name = "jcbImport"
        Me.jcbImport.Text = "Import"
        Me.jcbImport.Location = New System.Drawing.Point(301, 2)
        Me.jcbImport.Width = 56
        Me.jcbOptions.Name = "jcbOptions"
        Me.jcbOptions.Text = "Options"
        Me.jcbOptions.Location = New System.Drawing.Point(359, 2)
        Me.jcbOptions.Width = 63
        Me.JcgFile.Name = "JcgFile"
        Me.JcgFile.Text = "File"
        Me.JcgFile.Location = New System.Drawing.Point(4, 3)
        Me.JcgFile.Width = 426
        Me.JcgFile.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbNew, Me.jcbOpen, Me.jcbSave, Me.jcbSaveAs, Me.jcbClose, Me.jcbImport, Me.jcbOptions})
        Me.jcbAddedit.Name = "jcbAddedit"
        Me.jcbAddedit.Text = "Add/Edit"
        Me.jcbAddedit.Location = New System.Drawing.Point(4, 2)
        Me.jcbAddedit.Width = 70
        Me.jcbReverse.Name = "jcbReverse"
        Me.jcbReverse.Text = "Reverse"
        Me.jcbReverse.Location = New System.Drawing.Point(76, 2)
        Me.jcbReverse.Width = 63
        Me.jcbReset.Name = "jcbReset"
        Me.jcbReset.Text = "Reset"
        Me.jcbReset.Location = New System.Drawing.Point(141, 2)
        Me.jcbReset.Width = 56
        Me.jcbShared.Name = "jcbShared"
        Me.jcbShared.Text = "Shared Sets"
        Me.jcbShared.Location = New System.Drawing.Point(199, 2)
        Me.jcbShared.Width = 91
        Me.JcChangeQuestionSet.Name = "JcChangeQuestionSet"
        Me.JcChangeQuestionSet.Text = "Question Set"
        Me.JcChangeQuestionSet.Location = New System.Drawing.Point(436, 3)
        Me.JcChangeQuestionSet.Width = 294
        Me.JcChangeQuestionSet.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbAddedit, Me.jcbReverse, Me.jcbReset, Me.jcbShared})
        Me.tabHome.Controls.AddRange(New System.Windows.Forms.Control() {Me.JcgFile, Me.JcChangeQuestionSet})
        '
        'tabStudy
        '
        Me.tabStudy.Name = "tabStudy"
        Me.tabStudy.Text = "Study"
        Me.jcbFlash.Name = "jcbFlash"
        Me.jcbFlash.Text = "Flash Cards"
        Me.jcbFlash.Location = New System.Drawing.Point(4, 2)
        Me.jcbFlash.Width = 91
        Me.jcbAutopilot.Name = "jcbAutopilot"
        Me.jcbAutopilot.Text = "Autopilot"
        Me.jcbAutopilot.Location = New System.Drawing.Point(97, 2)
        Me.jcbAutopilot.Width = 77
        Me.jcbNotes.Name = "jcbNotes"
        Me.jcbNotes.Text = "Notes"
        Me.jcbNotes.Location = New System.Drawing.Point(176, 2)
        Me.jcbNotes.Width = 56
        Me.JcScreenStudying.Name = "JcScreenStudying"
        Me.JcScreenStudying.Text = "Screen Studying"
        Me.JcScreenStudying.Location = New System.Drawing.Point(4, 3)
        Me.JcScreenStudying.Width = 236
        Me.JcScreenStudying.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbFlash, Me.jcbAutopilot, Me.jcbNotes})
        Me.jcbStudySheet.Name = "jcbStudySheet"
        Me.jcbStudySheet.Text = "Study Sheet"
        Me.jcbStudySheet.Location = New System.Drawing.Point(4, 2)
        Me.jcbStudySheet.Width = 91
        Me.jcbMatching.Name = "jcbMatching"
        Me.jcbMatching.Text = "Matching"
        Me.jcbMatching.Location = New System.Drawing.Point(97, 2)
        Me.jcbMatching.Width = 70
        Me.jcbFITB.Name = "jcbFITB"
        Me.jcbFITB.Text = "Fill In Blank"
        Me.jcbFITB.Location = New System.Drawing.Point(169, 2)
        Me.jcbFITB.Width = 105
        Me.jcbMutipleChoice.Name = "jcbMutipleChoice"
        Me.jcbMutipleChoice.Text = "Multiple Choice"
        Me.jcbMutipleChoice.Location = New System.Drawing.Point(276, 2)
        Me.jcbMutipleChoice.Width = 119
        Me.JcStudyAids.Name = "JcStudyAids"
        Me.JcStudyAids.Text = "Study Aids"
        Me.JcStudyAids.Location = New System.Drawing.Point(246, 3)
        Me.JcStudyAids.Width = 399
        Me.JcStudyAids.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbStudySheet, Me.jcbMatching, Me.jcbFITB, Me.jcbMutipleChoice})
        Me.tabStudy.Controls.AddRange(New System.Windows.Forms.Control() {Me.JcScreenStudying, Me.JcStudyAids})
        '
        'tabPrint
        '
        Me.tabPrint.Name = "tabPrint"
        Me.tabPrint.Text = "Print"
        Me.jcbPrintStudySheet.Name = "jcbPrintStudySheet"
        Me.jcbPrintStudySheet.Text = "Study Sheet"
        Me.jcbPrintStudySheet.Location = New System.Drawing.Point(4, 2)
        Me.jcbPrintStudySheet.Width = 91
        Me.jcbPrintFlashCards.Name = "jcbPrintFlashCards"
        Me.jcbPrintFlashCards.Text = "Flash Cards"
        Me.jcbPrintFlashCards.Location = New System.Drawing.Point(97, 2)
        Me.jcbPrintFlashCards.Width = 91
        Me.jcbPrintAveryFlashCards.Name = "jcbPrintAveryFlashCards"
        Me.jcbPrintAveryFlashCards.Text = "Avery Cards"
        Me.jcbPrintAveryFlashCards.Location = New System.Drawing.Point(190, 2)
        Me.jcbPrintAveryFlashCards.Width = 91
        Me.jcbPrintFITB.Name = "jcbPrintFITB"
        Me.jcbPrintFITB.Text = "Fill In Blank"
        Me.jcbPrintFITB.Location = New System.Drawing.Point(283, 2)
        Me.jcbPrintFITB.Width = 105
        Me.jcbPrintMCT.Name = "jcbPrintMCT"
        Me.jcbPrintMCT.Text = "Multiple Choice"
        Me.jcbPrintMCT.Location = New System.Drawing.Point(390, 2)
        Me.jcbPrintMCT.Width = 119
        Me.jcbPrintMatching.Name = "jcbPrintMatching"
        Me.jcbPrintMatching.Text = "Matching"
        Me.jcbPrintMatching.Location = New System.Drawing.Point(511, 2)
        Me.jcbPrintMatching.Width = 70
        Me.JcPrintTest.Name = "JcPrintTest"
        Me.JcPrintTest.Text = "Print Test"
        Me.JcPrintTest.Location = New System.Drawing.Point(4, 3)
        Me.JcPrintTest.Width = 585
        Me.JcPrintTest.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbPrintStudySheet, Me.jcbPrintFlashCards, Me.jcbPrintAveryFlashCards, Me.jcbPrintFITB, Me.jcbPrintMCT, Me.jcbPrintMatching})
        Me.jcbWebFITB.Name = "jcbWebFITB"
        Me.jcbWebFITB.Text = "Web Fill In"
        Me.jcbWebFITB.Location = New System.Drawing.Point(4, 2)
        Me.jcbWebFITB.Width = 91
        Me.jcbWebMC.Name = "jcbWebMC"
        Me.jcbWebMC.Text = "Web Choice"
        Me.jcbWebMC.Location = New System.Drawing.Point(97, 2)
        Me.jcbWebMC.Width = 84
        Me.btnHangman.Name = "btnHangman"
        Me.btnHangman.Text = "Hangman"
        Me.btnHangman.Location = New System.Drawing.Point(183, 2)
        Me.btnHangman.Width = 63
        Me.btnWordSearch.Name = "btnWordSearch"
        Me.btnWordSearch.Text = "Word Search"
        Me.btnWordSearch.Location = New System.Drawing.Point(248, 2)
        Me.btnWordSearch.Width = 91
        Me.Share.Name = "Share"
        Me.Share.Text = "Share"
        Me.Share.Location = New System.Drawing.Point(595, 3)
        Me.Share.Width = 343
        Me.Share.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbWebFITB, Me.jcbWebMC, Me.btnHangman, Me.btnWordSearch})
        Me.tabPrint.Controls.AddRange(New System.Windows.Forms.Control() {Me.JcPrintTest, Me.Share})
        '
        'tabGames
        '
        Me.tabGames.Name = "tabGames"
        Me.tabGames.Text = "Games"
        Me.jcbMaze.Name = "jcbMaze"
        Me.jcbMaze.Text = "Maze"
        Me.jcbMaze.Location = New System.Drawing.Point(4, 2)
        Me.jcbMaze.Width = 56
        Me.jcbDecity.Name = "jcbDecity"
        Me.jcbDecity.Text = "Decity"
        Me.jcbDecity.Location = New System.Drawing.Point(62, 2)
        Me.jcbDecity.Width = 56
        Me.jcbTrivia.Name = "jcbTrivia"
        Me.jcbTrivia.Text = "Trivia"
        Me.jcbTrivia.Location = New System.Drawing.Point(120, 2)
        Me.jcbTrivia.Width = 56
        Me.jcbTunnel.Name = "jcbTunnel"
        Me.jcbTunnel.Text = "Tunnel"
        Me.jcbTunnel.Location = New System.Drawing.Point(178, 2)
        Me.jcbTunnel.Width = 56
        Me.jcbPingPong.Name = "jcbPingPong"
        Me.jcbPingPong.Text = "Ping Pong"
        Me.jcbPingPong.Location = New System.Drawing.Point(236, 2)
        Me.jcbPingPong.Width = 77
        Me.jcbStudyWithYourGames.Name = "jcbStudyWithYourGames"
        Me.jcbStudyWithYourGames.Text = "Your Games"
        Me.jcbStudyWithYourGames.Location = New System.Drawing.Point(315, 2)
        Me.jcbStudyWithYourGames.Width = 84
        Me.jcbMathPractice.Name = "jcbMathPractice"
        Me.jcbMathPractice.Text = "Math Practice"
        Me.jcbMathPractice.Location = New System.Drawing.Point(401, 2)
        Me.jcbMathPractice.Width = 105
        Me.JcStudyGames.Name = "JcStudyGames"
        Me.JcStudyGames.Text = "Study Games"
        Me.JcStudyGames.Location = New System.Drawing.Point(4, 3)
        Me.JcStudyGames.Width = 510
        Me.JcStudyGames.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbMaze, Me.jcbDecity, Me.jcbTrivia, Me.jcbTunnel, Me.jcbPingPong, Me.jcbStudyWithYourGames, Me.jcbMathPractice})
        Me.tabGames.Controls.AddRange(New System.Windows.Forms.Control() {Me.JcStudyGames})
        '
        'tabHelp
        '
        Me.tabHelp.Name = "tabHelp"
        Me.tabHelp.Text = "Help"
        Me.jcbHelpSystem.Name = "jcbHelpSystem"
        Me.jcbHelpSystem.Text = "Help System"
        Me.jcbHelpSystem.Location = New System.Drawing.Point(4, 2)
        Me.jcbHelpSystem.Width = 91
        Me.jcbQuickStart.Name = "jcbQuickStart"
        Me.jcbQuickStart.Text = "Quick Start"
        Me.jcbQuickStart.Location = New System.Drawing.Point(97, 2)
        Me.jcbQuickStart.Width = 91
        Me.jcbDemo.Name = "jcbDemo"
        Me.jcbDemo.Text = "Demo"
        Me.jcbDemo.Location = New System.Drawing.Point(190, 2)
        Me.jcbDemo.Width = 56
        Me.jcbAbout.Name = "jcbAbout"
        Me.jcbAbout.Text = "About"
        Me.jcbAbout.Location = New System.Drawing.Point(248, 2)
        Me.jcbAbout.Width = 56
        Me.JcHelp.Name = "JcHelp"
        Me.JcHelp.Text = "Help"
        Me.JcHelp.Location = New System.Drawing.Point(4, 3)
        Me.JcHelp.Width = 308
        Me.JcHelp.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbHelpSystem, Me.jcbQuickStart, Me.jcbDemo, Me.jcbAbout})
        Me.jcbWebsite.Name = "jcbWebsite"
        Me.jcbWebsite.Text = "Website"
        Me.jcbWebsite.Location = New System.Drawing.Point(4, 2)
        Me.jcbWebsite.Width = 63
        Me.jcbOnline.Name = "jcbOnline"
        Me.jcbOnline.Text = "Online Help"
        Me.jcbOnline.Location = New System.Drawing.Point(69, 2)
        Me.jcbOnline.Width = 91
        Me.jcbFeedback.Name = "jcbFeedback"
        Me.jcbFeedback.Text = "Feedback"
        Me.jcbFeedback.Location = New System.Drawing.Point(162, 2)
        Me.jcbFeedback.Width = 70
        Me.JcOnline.Name = "JcOnline"
        Me.JcOnline.Text = "Online"
        Me.JcOnline.Location = New System.Drawing.Point(318, 3)
        Me.JcOnline.Width = 236
        Me.JcOnline.Controls.AddRange(New System.Windows.Forms.Control() {Me.jcbWebsite, Me.jcbOnline, Me.jcbFeedback})
        Me.tabHelp.Controls.AddRange(New System.Windows.Forms.Control() {Me.JcHelp, Me.JcOnline})
        Me.ribbon3.Name = "ribbon3"
        Me.ribbon3.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabHome, Me.tabStudy, Me.tabPrint, Me.tabGames, Me.tabHelp})
        Me.ribbon3.buttonPanel.ContextMenuStrip = Me.cmsSuperButton
        '
        'TabControl1: welcome page (TabPage2) and study page (TabPage1)
        '
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Size = New System.Drawing.Size(1008, 546)
        Me.TabControl1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.TabPage2, Me.TabPage1})
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Welcome"
        Me.TabPage2.Size = New System.Drawing.Size(1000, 520)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Study"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 520)
        '
        'pnlWelcome (centred by TabPage2_Resize)
        '
        Me.pnlWelcome.Name = "pnlWelcome"
        Me.pnlWelcome.BackColor = System.Drawing.Color.Transparent
        Me.pnlWelcome.Location = New System.Drawing.Point(200, 110)
        Me.pnlWelcome.Size = New System.Drawing.Size(600, 300)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblWelcome.Location = New System.Drawing.Point(20, 16)
        Me.lblWelcome.Size = New System.Drawing.Size(560, 40)
        Me.lblWelcome.Text = "Welcome to CyneTia"
        Me.lblFirstStep.Name = "lblFirstStep"
        Me.lblFirstStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblFirstStep.Location = New System.Drawing.Point(20, 66)
        Me.lblFirstStep.Size = New System.Drawing.Size(560, 24)
        Me.lblFirstStep.Text = "First step: create a study file"
        Me.lblCreateStudyFiles.Name = "lblCreateStudyFiles"
        Me.lblCreateStudyFiles.Location = New System.Drawing.Point(20, 94)
        Me.lblCreateStudyFiles.Size = New System.Drawing.Size(560, 40)
        Me.lblCreateStudyFiles.Text = "Create study files by adding questions and answers, or open a study file you already have."
        Me.btnAddQuestWelcome.Name = "btnAddQuestWelcome"
        Me.btnAddQuestWelcome.Location = New System.Drawing.Point(20, 140)
        Me.btnAddQuestWelcome.Size = New System.Drawing.Size(160, 40)
        Me.btnAddQuestWelcome.Text = "Add Questions"
        Me.lblSearchContent.Name = "lblSearchContent"
        Me.lblSearchContent.Location = New System.Drawing.Point(20, 204)
        Me.lblSearchContent.Size = New System.Drawing.Size(560, 20)
        Me.lblSearchContent.Text = "Search shared study sets:"
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Location = New System.Drawing.Point(20, 230)
        Me.txtSearch.Size = New System.Drawing.Size(440, 24)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Location = New System.Drawing.Point(470, 226)
        Me.btnSearch.Size = New System.Drawing.Size(110, 32)
        Me.btnSearch.Text = "Search"
        Me.pnlWelcome.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblWelcome, Me.lblFirstStep, Me.lblCreateStudyFiles, Me.btnAddQuestWelcome, Me.lblSearchContent, Me.txtSearch, Me.btnSearch})
        '
        'trial-only tools on the welcome page (hidden by Load for full users)
        '
        Me.Button1.Name = "Button1"
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Button1.Location = New System.Drawing.Point(8, 486)
        Me.Button1.Size = New System.Drawing.Size(90, 26)
        Me.Button1.Text = "Show Font"
        Me.btnGetAllLanguagesScript.Name = "btnGetAllLanguagesScript"
        Me.btnGetAllLanguagesScript.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnGetAllLanguagesScript.Location = New System.Drawing.Point(104, 486)
        Me.btnGetAllLanguagesScript.Size = New System.Drawing.Size(200, 26)
        Me.btnGetAllLanguagesScript.Text = "Get All Languages Script"
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlWelcome, Me.Button1, Me.btnGetAllLanguagesScript})
        '
        'study page: question, answer (typed or multiple choice); frmStudy_Resize sets their heights and tops
        '
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.BackColor = System.Drawing.Color.Transparent
        Me.lblQuestion.Location = New System.Drawing.Point(8, 8)
        Me.lblQuestion.Size = New System.Drawing.Size(76, 20)
        Me.lblQuestion.Text = "Question:"
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Location = New System.Drawing.Point(90, 8)
        Me.txtQuestion.Size = New System.Drawing.Size(710, 228)
        Me.lblAnswer.Name = "lblAnswer"
        Me.lblAnswer.BackColor = System.Drawing.Color.Transparent
        Me.lblAnswer.Location = New System.Drawing.Point(8, 241)
        Me.lblAnswer.Size = New System.Drawing.Size(76, 20)
        Me.lblAnswer.Text = "Answer:"
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtAnswer.Multiline = True
        Me.txtAnswer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAnswer.Location = New System.Drawing.Point(90, 241)
        Me.txtAnswer.Size = New System.Drawing.Size(710, 228)
        Me.ufrMultiChoice.Name = "ufrMultiChoice"
        Me.ufrMultiChoice.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ufrMultiChoice.BackColor = System.Drawing.Color.Transparent
        Me.ufrMultiChoice.AutoScroll = True
        Me.ufrMultiChoice.Location = New System.Drawing.Point(90, 241)
        Me.ufrMultiChoice.Size = New System.Drawing.Size(710, 228)
        Me.ufrMultiChoice.Visible = False
        Me._lblNumber_0.Name = "_lblNumber_0"
        Me._lblNumber_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me._lblNumber_0.Location = New System.Drawing.Point(4, 4)
        Me._lblNumber_0.Size = New System.Drawing.Size(22, 22)
        Me._lblNumber_0.Text = "1"
        Me._lblNumber_1.Name = "_lblNumber_1"
        Me._lblNumber_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me._lblNumber_1.Location = New System.Drawing.Point(4, 44)
        Me._lblNumber_1.Size = New System.Drawing.Size(22, 22)
        Me._lblNumber_1.Text = "2"
        Me._lblNumber_2.Name = "_lblNumber_2"
        Me._lblNumber_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me._lblNumber_2.Location = New System.Drawing.Point(4, 84)
        Me._lblNumber_2.Size = New System.Drawing.Size(22, 22)
        Me._lblNumber_2.Text = "3"
        Me._lblNumber_3.Name = "_lblNumber_3"
        Me._lblNumber_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me._lblNumber_3.Location = New System.Drawing.Point(4, 124)
        Me._lblNumber_3.Size = New System.Drawing.Size(22, 22)
        Me._lblNumber_3.Text = "4"
        Me.rbOption1.Name = "rbOption1"
        Me.rbOption1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.rbOption1.Location = New System.Drawing.Point(30, 4)
        Me.rbOption1.Size = New System.Drawing.Size(670, 34)
        Me.rbOption2.Name = "rbOption2"
        Me.rbOption2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.rbOption2.Location = New System.Drawing.Point(30, 44)
        Me.rbOption2.Size = New System.Drawing.Size(670, 34)
        Me.rbOption3.Name = "rbOption3"
        Me.rbOption3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.rbOption3.Location = New System.Drawing.Point(30, 84)
        Me.rbOption3.Size = New System.Drawing.Size(670, 34)
        Me.rbOption4.Name = "rbOption4"
        Me.rbOption4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.rbOption4.Location = New System.Drawing.Point(30, 124)
        Me.rbOption4.Size = New System.Drawing.Size(670, 34)
        Me.ufrMultiChoice.Controls.AddRange(New System.Windows.Forms.Control() {Me._lblNumber_0, Me._lblNumber_1, Me._lblNumber_2, Me._lblNumber_3, Me.rbOption1, Me.rbOption2, Me.rbOption3, Me.rbOption4})
        '
        'right column: answer buttons, voice, notes and the statistics
        '
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnNext.Location = New System.Drawing.Point(810, 8)
        Me.btnNext.Size = New System.Drawing.Size(180, 48)
        Me.btnNext.Text = "Next"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Check the answer and go to the next question")
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSkip.Location = New System.Drawing.Point(810, 62)
        Me.btnSkip.Size = New System.Drawing.Size(88, 34)
        Me.btnSkip.Text = "Skip"
        Me.btnHint.Name = "btnHint"
        Me.btnHint.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnHint.Location = New System.Drawing.Point(902, 62)
        Me.btnHint.Size = New System.Drawing.Size(88, 34)
        Me.btnHint.Text = "Hint"
        Me.chkEnableVoice.Name = "chkEnableVoice"
        Me.chkEnableVoice.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chkEnableVoice.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableVoice.Location = New System.Drawing.Point(810, 102)
        Me.chkEnableVoice.Size = New System.Drawing.Size(180, 24)
        Me.chkEnableVoice.Text = "Enable Voice"
        Me.btnVoice.Name = "btnVoice"
        Me.btnVoice.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnVoice.Location = New System.Drawing.Point(810, 130)
        Me.btnVoice.Size = New System.Drawing.Size(88, 34)
        Me.btnVoice.Text = "Voice"
        Me.btnVoice.Visible = False
        Me.btnPlayAnswers.Name = "btnPlayAnswers"
        Me.btnPlayAnswers.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPlayAnswers.Location = New System.Drawing.Point(902, 130)
        Me.btnPlayAnswers.Size = New System.Drawing.Size(88, 34)
        Me.btnPlayAnswers.Text = "Play Answers"
        Me.btnPlayAnswers.Visible = False
        Me.GlassButton1.Name = "GlassButton1"
        Me.GlassButton1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.GlassButton1.Location = New System.Drawing.Point(810, 170)
        Me.GlassButton1.Size = New System.Drawing.Size(180, 34)
        Me.GlassButton1.Text = "Notes"
        Me.frmStats.Name = "frmStats"
        Me.frmStats.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.frmStats.BackColor = System.Drawing.Color.Transparent
        Me.frmStats.Location = New System.Drawing.Point(810, 212)
        Me.frmStats.Size = New System.Drawing.Size(180, 104)
        Me.lblMastered2.Name = "lblMastered2"
        Me.lblMastered2.Location = New System.Drawing.Point(4, 4)
        Me.lblMastered2.Size = New System.Drawing.Size(90, 20)
        Me.lblMastered2.Text = "Mastered:"
        Me.lblMastered.Name = "lblMastered"
        Me.lblMastered.Location = New System.Drawing.Point(96, 4)
        Me.lblMastered.Size = New System.Drawing.Size(80, 20)
        Me.lblMastered.Text = "0"
        Me.lblStudying2.Name = "lblStudying2"
        Me.lblStudying2.Location = New System.Drawing.Point(4, 28)
        Me.lblStudying2.Size = New System.Drawing.Size(90, 20)
        Me.lblStudying2.Text = "Studying:"
        Me.lblStudying.Name = "lblStudying"
        Me.lblStudying.Location = New System.Drawing.Point(96, 28)
        Me.lblStudying.Size = New System.Drawing.Size(80, 20)
        Me.lblStudying.Text = "0"
        Me.lblCorrectDisplay.Name = "lblCorrectDisplay"
        Me.lblCorrectDisplay.Location = New System.Drawing.Point(4, 52)
        Me.lblCorrectDisplay.Size = New System.Drawing.Size(90, 20)
        Me.lblCorrectDisplay.Text = "Correct:"
        Me.lblCorrect.Name = "lblCorrect"
        Me.lblCorrect.Location = New System.Drawing.Point(96, 52)
        Me.lblCorrect.Size = New System.Drawing.Size(80, 20)
        Me.lblCorrect.Text = "0"
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.Location = New System.Drawing.Point(4, 76)
        Me.lblTimeLeft.Size = New System.Drawing.Size(90, 20)
        Me.lblTimeLeft.Text = "Time left:"
        Me.lblEstimated.Name = "lblEstimated"
        Me.lblEstimated.Location = New System.Drawing.Point(96, 76)
        Me.lblEstimated.Size = New System.Drawing.Size(80, 20)
        Me.lblEstimated.Text = "0 minutes"
        Me.frmStats.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMastered2, Me.lblMastered, Me.lblStudying2, Me.lblStudying, Me.lblCorrectDisplay, Me.lblCorrect, Me.lblTimeLeft, Me.lblEstimated})
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblQuestion, Me.txtQuestion, Me.lblAnswer, Me.txtAnswer, Me.ufrMultiChoice, Me.btnNext, Me.btnSkip, Me.btnHint, Me.chkEnableVoice, Me.btnVoice, Me.btnPlayAnswers, Me.GlassButton1, Me.frmStats})
        '
        'txtTip: the tip line under the pages; a click shows the next tip, tmrTip hides it
        '
        Me.txtTip.Name = "txtTip"
        Me.txtTip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtTip.ReadOnly = True
        Me.txtTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtTip.BackColor = System.Drawing.SystemColors.Info
        Me.ToolTip1.SetToolTip(Me.txtTip, "Click for another tip")
        '
        'timers
        '
        Me.tmrTimes.Interval = 1000
        Me.tmrTimes.Enabled = True
        Me.tmrAutoSave.Interval = 10000
        Me.tmrAutoSave.Enabled = True
        Me.tmrTip.Interval = 60000
        '
        'frmStudy
        '
        Me.ClientSize = New System.Drawing.Size(1008, 686)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtTip)
        Me.Controls.Add(Me.ribbon3)
        Me.KeyPreview = True
        Me.Name = "frmStudy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CyneTia"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
