<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.fraSample4 = New System.Windows.Forms.GroupBox
        Me._picOptions_3 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAccents = New System.Windows.Forms.CheckBox
        Me._optTolerance_6 = New WrappingRadioButton
        Me._optTolerance_5 = New WrappingRadioButton
        Me._optTolerance_4 = New WrappingRadioButton
        Me._optTolerance_3 = New WrappingRadioButton
        Me._optTolerance_2 = New WrappingRadioButton
        Me._optTolerance_1 = New WrappingRadioButton
        Me._optTolerance_0 = New WrappingRadioButton
        Me.chkFillInBlank = New System.Windows.Forms.CheckBox
        Me.chkMultipleChoice = New System.Windows.Forms.CheckBox
        Me.chkQuick = New System.Windows.Forms.CheckBox
        Me.chkView = New System.Windows.Forms.CheckBox
        Me.rbRandom = New WrappingRadioButton
        Me.rbForward = New WrappingRadioButton
        Me.btnPrintFont = New Glass.GlassButton
        Me.btnProgramFont = New Glass.GlassButton
        Me.cmdOK = New Glass.GlassButton
        Me.cmdCancel = New Glass.GlassButton
        Me.cmdApply = New Glass.GlassButton
        Me.fraSample2 = New System.Windows.Forms.GroupBox
        Me._picOptions_1 = New System.Windows.Forms.Panel
        Me._picOptions_2 = New System.Windows.Forms.Panel
        Me.fraSample3 = New System.Windows.Forms.GroupBox
        Me.tcOptions = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.frmGrading = New System.Windows.Forms.GroupBox
        Me.lblGradingInfo = New System.Windows.Forms.Label
        Me.frmQuizType = New System.Windows.Forms.GroupBox
        Me.frmStartup = New System.Windows.Forms.GroupBox
        Me.frmQuestionOrder = New System.Windows.Forms.GroupBox
        Me.fraSample1 = New System.Windows.Forms.GroupBox
        Me.tabSpeech = New System.Windows.Forms.TabPage
        Me.lnkLanguageTools = New System.Windows.Forms.LinkLabel
        Me.btnResetAllSettings = New Glass.GlassButton
        Me.grpLanguages = New System.Windows.Forms.GroupBox
        Me.lstLanguage = New System.Windows.Forms.ListBox
        Me.grpSpeechRec = New System.Windows.Forms.GroupBox
        Me.btnSpeechRecognition = New Glass.GlassButton
        Me.grpTextToSpeech = New System.Windows.Forms.GroupBox
        Me.btnSpeech = New Glass.GlassButton
        Me.btnMoreVoices = New Glass.GlassButton
        Me._picOptions_3.SuspendLayout()
        Me._picOptions_1.SuspendLayout()
        Me._picOptions_2.SuspendLayout()
        Me.tcOptions.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.frmGrading.SuspendLayout()
        Me.frmQuizType.SuspendLayout()
        Me.frmStartup.SuspendLayout()
        Me.frmQuestionOrder.SuspendLayout()
        Me.fraSample1.SuspendLayout()
        Me.tabSpeech.SuspendLayout()
        Me.grpLanguages.SuspendLayout()
        Me.grpSpeechRec.SuspendLayout()
        Me.grpTextToSpeech.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraSample4
        '
        Me.fraSample4.BackColor = System.Drawing.SystemColors.Control
        Me.fraSample4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSample4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSample4.Location = New System.Drawing.Point(140, 56)
        Me.fraSample4.Name = "fraSample4"
        Me.fraSample4.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSample4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSample4.Size = New System.Drawing.Size(137, 119)
        Me.fraSample4.TabIndex = 24
        Me.fraSample4.TabStop = False
        Me.fraSample4.Text = "Option 3"
        '
        '_picOptions_3
        '
        Me._picOptions_3.BackColor = System.Drawing.SystemColors.Control
        Me._picOptions_3.Controls.Add(Me.fraSample4)
        Me._picOptions_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._picOptions_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._picOptions_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._picOptions_3.Location = New System.Drawing.Point(-1333, 32)
        Me._picOptions_3.Name = "_picOptions_3"
        Me._picOptions_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picOptions_3.Size = New System.Drawing.Size(379, 252)
        Me._picOptions_3.TabIndex = 21
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'chkAccents
        '
        Me.chkAccents.BackColor = System.Drawing.Color.Transparent
        Me.chkAccents.Checked = True
        Me.chkAccents.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAccents.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAccents.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAccents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAccents.Location = New System.Drawing.Point(8, 224)
        Me.chkAccents.Name = "chkAccents"
        Me.chkAccents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAccents.Size = New System.Drawing.Size(209, 41)
        Me.chkAccents.TabIndex = 18
        Me.chkAccents.Text = "Ignore inverted question mark when grading Spanish quizzes"
        Me.ToolTip1.SetToolTip(Me.chkAccents, "Ignore the opening question mark in Spanish when grading answers")
        Me.chkAccents.UseVisualStyleBackColor = False
        '
        '_optTolerance_6
        '
        Me._optTolerance_6.BackColor = System.Drawing.Color.Transparent
        Me._optTolerance_6.Checked = False
        Me._optTolerance_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTolerance_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTolerance_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTolerance_6.Location = New System.Drawing.Point(8, 192)
        Me._optTolerance_6.Name = "_optTolerance_6"
        Me._optTolerance_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTolerance_6.Size = New System.Drawing.Size(161, 14)
        Me._optTolerance_6.TabIndex = 17
        Me._optTolerance_6.Text = "Extensive"
        Me.ToolTip1.SetToolTip(Me._optTolerance_6, "Even minor errors are tolerated 1 error is not counted")
        Me._optTolerance_6.UseVisualStyleBackColor = False
        '
        '_optTolerance_5
        '
        Me._optTolerance_5.BackColor = System.Drawing.Color.Transparent
        Me._optTolerance_5.Checked = False
        Me._optTolerance_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTolerance_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTolerance_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTolerance_5.Location = New System.Drawing.Point(8, 176)
        Me._optTolerance_5.Name = "_optTolerance_5"
        Me._optTolerance_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTolerance_5.Size = New System.Drawing.Size(161, 14)
        Me._optTolerance_5.TabIndex = 16
        Me._optTolerance_5.Text = "Most Everything"
        Me.ToolTip1.SetToolTip(Me._optTolerance_5, "Even minor errors are tolerated 1 error is not counted")
        Me._optTolerance_5.UseVisualStyleBackColor = False
        '
        '_optTolerance_4
        '
        Me._optTolerance_4.BackColor = System.Drawing.Color.Transparent
        Me._optTolerance_4.Checked = False
        Me._optTolerance_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTolerance_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTolerance_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTolerance_4.Location = New System.Drawing.Point(8, 160)
        Me._optTolerance_4.Name = "_optTolerance_4"
        Me._optTolerance_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTolerance_4.Size = New System.Drawing.Size(161, 14)
        Me._optTolerance_4.TabIndex = 15
        Me._optTolerance_4.Text = "Little Less than Perfect"
        Me.ToolTip1.SetToolTip(Me._optTolerance_4, "Even minor errors are tolerated 1 error is not counted")
        Me._optTolerance_4.UseVisualStyleBackColor = False
        '
        '_optTolerance_3
        '
        Me._optTolerance_3.BackColor = System.Drawing.Color.Transparent
        Me._optTolerance_3.Checked = True
        Me._optTolerance_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTolerance_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTolerance_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTolerance_3.Location = New System.Drawing.Point(8, 144)
        Me._optTolerance_3.Name = "_optTolerance_3"
        Me._optTolerance_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTolerance_3.Size = New System.Drawing.Size(161, 14)
        Me._optTolerance_3.TabIndex = 14
        Me._optTolerance_3.Text = "Perfect"
        Me.ToolTip1.SetToolTip(Me._optTolerance_3, "Even minor errors are tolerated 1 error is not counted")
        Me._optTolerance_3.UseVisualStyleBackColor = False
        '
        '_optTolerance_2
        '
        Me._optTolerance_2.BackColor = System.Drawing.Color.Transparent
        Me._optTolerance_2.Checked = False
        Me._optTolerance_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTolerance_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTolerance_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTolerance_2.Location = New System.Drawing.Point(8, 128)
        Me._optTolerance_2.Name = "_optTolerance_2"
        Me._optTolerance_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTolerance_2.Size = New System.Drawing.Size(161, 14)
        Me._optTolerance_2.TabIndex = 13
        Me._optTolerance_2.Text = "Some Allowance"
        Me.ToolTip1.SetToolTip(Me._optTolerance_2, "Even minor errors are tolerated 1 error is not counted")
        Me._optTolerance_2.UseVisualStyleBackColor = False
        '
        '_optTolerance_1
        '
        Me._optTolerance_1.BackColor = System.Drawing.Color.Transparent
        Me._optTolerance_1.Checked = False
        Me._optTolerance_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTolerance_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTolerance_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTolerance_1.Location = New System.Drawing.Point(8, 112)
        Me._optTolerance_1.Name = "_optTolerance_1"
        Me._optTolerance_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTolerance_1.Size = New System.Drawing.Size(161, 14)
        Me._optTolerance_1.TabIndex = 12
        Me._optTolerance_1.Text = "Considerable Allowance"
        Me.ToolTip1.SetToolTip(Me._optTolerance_1, "Even minor errors are tolerated 1 error is not counted")
        Me._optTolerance_1.UseVisualStyleBackColor = False
        '
        '_optTolerance_0
        '
        Me._optTolerance_0.BackColor = System.Drawing.Color.Transparent
        Me._optTolerance_0.Checked = False
        Me._optTolerance_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTolerance_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTolerance_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTolerance_0.Location = New System.Drawing.Point(8, 88)
        Me._optTolerance_0.Name = "_optTolerance_0"
        Me._optTolerance_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTolerance_0.Size = New System.Drawing.Size(209, 14)
        Me._optTolerance_0.TabIndex = 11
        Me._optTolerance_0.Text = "Enable Fuzzy Logic - Maximum Error Level:"
        Me.ToolTip1.SetToolTip(Me._optTolerance_0, "Even minor errors are tolerated 1 error is not counted")
        Me._optTolerance_0.UseVisualStyleBackColor = False
        '
        'chkFillInBlank
        '
        Me.chkFillInBlank.BackColor = System.Drawing.Color.Transparent
        Me.chkFillInBlank.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFillInBlank.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFillInBlank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFillInBlank.Location = New System.Drawing.Point(8, 32)
        Me.chkFillInBlank.Name = "chkFillInBlank"
        Me.chkFillInBlank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFillInBlank.Size = New System.Drawing.Size(161, 17)
        Me.chkFillInBlank.TabIndex = 10
        Me.chkFillInBlank.Text = "Fill In Blank Questions"
        Me.ToolTip1.SetToolTip(Me.chkFillInBlank, "Allow fill in blank questions on quizzes")
        Me.chkFillInBlank.UseVisualStyleBackColor = False
        '
        'chkMultipleChoice
        '
        Me.chkMultipleChoice.BackColor = System.Drawing.Color.Transparent
        Me.chkMultipleChoice.Checked = True
        Me.chkMultipleChoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMultipleChoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMultipleChoice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMultipleChoice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultipleChoice.Location = New System.Drawing.Point(8, 16)
        Me.chkMultipleChoice.Name = "chkMultipleChoice"
        Me.chkMultipleChoice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMultipleChoice.Size = New System.Drawing.Size(161, 17)
        Me.chkMultipleChoice.TabIndex = 9
        Me.chkMultipleChoice.Text = "Multiple Choice Questions"
        Me.ToolTip1.SetToolTip(Me.chkMultipleChoice, "Allow multiple choice questions on quizzes")
        Me.chkMultipleChoice.UseVisualStyleBackColor = False
        '
        'chkQuick
        '
        Me.chkQuick.BackColor = System.Drawing.Color.Transparent
        Me.chkQuick.Checked = True
        Me.chkQuick.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQuick.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkQuick.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuick.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuick.Location = New System.Drawing.Point(8, 16)
        Me.chkQuick.Name = "chkQuick"
        Me.chkQuick.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkQuick.Size = New System.Drawing.Size(169, 33)
        Me.chkQuick.TabIndex = 5
        Me.chkQuick.Text = "Start Quiz and/or View Without Selecting a Chapter"
        Me.ToolTip1.SetToolTip(Me.chkQuick, "This option will be turned on if no chapters are selected to start a quiz")
        Me.chkQuick.UseVisualStyleBackColor = False
        '
        'chkView
        '
        Me.chkView.BackColor = System.Drawing.Color.Transparent
        Me.chkView.Checked = True
        Me.chkView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkView.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkView.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkView.Location = New System.Drawing.Point(8, 56)
        Me.chkView.Name = "chkView"
        Me.chkView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkView.Size = New System.Drawing.Size(169, 25)
        Me.chkView.TabIndex = 6
        Me.chkView.Text = "Begin Viewing Questions Immediately"
        Me.ToolTip1.SetToolTip(Me.chkView, "Disable this option for quizzes")
        Me.chkView.UseVisualStyleBackColor = False
        '
        'rbRandom
        '
        Me.rbRandom.BackColor = System.Drawing.Color.Transparent
        Me.rbRandom.Checked = True
        Me.rbRandom.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbRandom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRandom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRandom.Location = New System.Drawing.Point(88, 16)
        Me.rbRandom.Name = "rbRandom"
        Me.rbRandom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbRandom.Size = New System.Drawing.Size(89, 14)
        Me.rbRandom.TabIndex = 8
        Me.rbRandom.Text = "Randomly"
        Me.ToolTip1.SetToolTip(Me.rbRandom, "Questions during a quiz come up in random order (no particular order)")
        Me.rbRandom.UseVisualStyleBackColor = False
        '
        'rbForward
        '
        Me.rbForward.BackColor = System.Drawing.Color.Transparent
        Me.rbForward.Checked = False
        Me.rbForward.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbForward.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbForward.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbForward.Location = New System.Drawing.Point(8, 16)
        Me.rbForward.Name = "rbForward"
        Me.rbForward.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbForward.Size = New System.Drawing.Size(81, 14)
        Me.rbForward.TabIndex = 7
        Me.rbForward.Text = "In Order"
        Me.ToolTip1.SetToolTip(Me.rbForward, "Questions from chapters come up in order ")
        Me.rbForward.UseVisualStyleBackColor = False
        '
        'btnPrintFont
        '
        Me.btnPrintFont.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrintFont.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrintFont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrintFont.GlowColor = System.Drawing.Color.Orange
        Me.btnPrintFont.Location = New System.Drawing.Point(8, 16)
        Me.btnPrintFont.Name = "btnPrintFont"
        Me.btnPrintFont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrintFont.Size = New System.Drawing.Size(81, 49)
        Me.btnPrintFont.TabIndex = 3
        Me.btnPrintFont.Text = "Set Print Font"
        Me.ToolTip1.SetToolTip(Me.btnPrintFont, "Set what font look like on paper")
        '
        'btnProgramFont
        '
        Me.btnProgramFont.BackColor = System.Drawing.SystemColors.Control
        Me.btnProgramFont.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnProgramFont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgramFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnProgramFont.GlowColor = System.Drawing.Color.Orange
        Me.btnProgramFont.Location = New System.Drawing.Point(96, 16)
        Me.btnProgramFont.Name = "btnProgramFont"
        Me.btnProgramFont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnProgramFont.Size = New System.Drawing.Size(81, 49)
        Me.btnProgramFont.TabIndex = 4
        Me.btnProgramFont.Text = "Set Program Font"
        Me.ToolTip1.SetToolTip(Me.btnProgramFont, "Set whether to display letters smaller or bigger whilst viewing cards in CyneTia")
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.GlowColor = System.Drawing.Color.Orange
        Me.cmdOK.Location = New System.Drawing.Point(233, 344)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(73, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.cmdOK, "Apply and save changes before closing")
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.GlowColor = System.Drawing.Color.Orange
        Me.cmdCancel.Location = New System.Drawing.Point(315, 344)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel and return to previous screen")
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.GlowColor = System.Drawing.Color.Orange
        Me.cmdApply.Location = New System.Drawing.Point(395, 344)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(73, 25)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.ToolTip1.SetToolTip(Me.cmdApply, "Save changes but stay on this screen")
        '
        'fraSample2
        '
        Me.fraSample2.BackColor = System.Drawing.SystemColors.Control
        Me.fraSample2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSample2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSample2.Location = New System.Drawing.Point(43, 20)
        Me.fraSample2.Name = "fraSample2"
        Me.fraSample2.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSample2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSample2.Size = New System.Drawing.Size(137, 119)
        Me.fraSample2.TabIndex = 22
        Me.fraSample2.TabStop = False
        Me.fraSample2.Text = "Option 1"
        '
        '_picOptions_1
        '
        Me._picOptions_1.BackColor = System.Drawing.SystemColors.Control
        Me._picOptions_1.Controls.Add(Me.fraSample2)
        Me._picOptions_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._picOptions_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._picOptions_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._picOptions_1.Location = New System.Drawing.Point(-1333, 32)
        Me._picOptions_1.Name = "_picOptions_1"
        Me._picOptions_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picOptions_1.Size = New System.Drawing.Size(379, 252)
        Me._picOptions_1.TabIndex = 19
        '
        '_picOptions_2
        '
        Me._picOptions_2.BackColor = System.Drawing.SystemColors.Control
        Me._picOptions_2.Controls.Add(Me.fraSample3)
        Me._picOptions_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._picOptions_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._picOptions_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._picOptions_2.Location = New System.Drawing.Point(-1333, 32)
        Me._picOptions_2.Name = "_picOptions_2"
        Me._picOptions_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picOptions_2.Size = New System.Drawing.Size(379, 252)
        Me._picOptions_2.TabIndex = 20
        '
        'fraSample3
        '
        Me.fraSample3.BackColor = System.Drawing.SystemColors.Control
        Me.fraSample3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSample3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSample3.Location = New System.Drawing.Point(103, 45)
        Me.fraSample3.Name = "fraSample3"
        Me.fraSample3.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSample3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSample3.Size = New System.Drawing.Size(137, 119)
        Me.fraSample3.TabIndex = 23
        Me.fraSample3.TabStop = False
        Me.fraSample3.Text = "Option 2"
        '
        'tcOptions
        '
        Me.tcOptions.Controls.Add(Me.tabGeneral)
        Me.tcOptions.Controls.Add(Me.tabSpeech)
        Me.tcOptions.Location = New System.Drawing.Point(12, 12)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.Size = New System.Drawing.Size(456, 326)
        Me.tcOptions.TabIndex = 33
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.frmGrading)
        Me.tabGeneral.Controls.Add(Me.frmQuizType)
        Me.tabGeneral.Controls.Add(Me.frmStartup)
        Me.tabGeneral.Controls.Add(Me.frmQuestionOrder)
        Me.tabGeneral.Controls.Add(Me.fraSample1)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 23)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(448, 299)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'frmGrading
        '
        Me.frmGrading.BackColor = System.Drawing.Color.Transparent
        Me.frmGrading.Controls.Add(Me.chkAccents)
        Me.frmGrading.Controls.Add(Me._optTolerance_6)
        Me.frmGrading.Controls.Add(Me._optTolerance_5)
        Me.frmGrading.Controls.Add(Me._optTolerance_4)
        Me.frmGrading.Controls.Add(Me._optTolerance_3)
        Me.frmGrading.Controls.Add(Me._optTolerance_2)
        Me.frmGrading.Controls.Add(Me._optTolerance_1)
        Me.frmGrading.Controls.Add(Me._optTolerance_0)
        Me.frmGrading.Controls.Add(Me.lblGradingInfo)
        Me.frmGrading.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmGrading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmGrading.Location = New System.Drawing.Point(207, 15)
        Me.frmGrading.Name = "frmGrading"
        Me.frmGrading.Padding = New System.Windows.Forms.Padding(0)
        Me.frmGrading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmGrading.Size = New System.Drawing.Size(225, 273)
        Me.frmGrading.TabIndex = 25
        Me.frmGrading.TabStop = False
        Me.frmGrading.Text = "Fuzzy Logic"
        '
        'lblGradingInfo
        '
        Me.lblGradingInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblGradingInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGradingInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGradingInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGradingInfo.Location = New System.Drawing.Point(8, 16)
        Me.lblGradingInfo.Name = "lblGradingInfo"
        Me.lblGradingInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGradingInfo.Size = New System.Drawing.Size(209, 65)
        Me.lblGradingInfo.TabIndex = 26
        Me.lblGradingInfo.Text = "Fuzzy Logic allows for slight misspellings when scoring. Enable Fuzzy Logic if yo" & _
            "u feel that your students are penalized unfairly or not penalized enough for inc" & _
            "orrect or misspelled answers."
        '
        'frmQuizType
        '
        Me.frmQuizType.BackColor = System.Drawing.Color.Transparent
        Me.frmQuizType.Controls.Add(Me.chkFillInBlank)
        Me.frmQuizType.Controls.Add(Me.chkMultipleChoice)
        Me.frmQuizType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmQuizType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmQuizType.Location = New System.Drawing.Point(15, 223)
        Me.frmQuizType.Name = "frmQuizType"
        Me.frmQuizType.Padding = New System.Windows.Forms.Padding(0)
        Me.frmQuizType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmQuizType.Size = New System.Drawing.Size(185, 52)
        Me.frmQuizType.TabIndex = 32
        Me.frmQuizType.TabStop = False
        Me.frmQuizType.Text = "Quiz Type"
        '
        'frmStartup
        '
        Me.frmStartup.BackColor = System.Drawing.Color.Transparent
        Me.frmStartup.Controls.Add(Me.chkQuick)
        Me.frmStartup.Controls.Add(Me.chkView)
        Me.frmStartup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmStartup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmStartup.Location = New System.Drawing.Point(15, 95)
        Me.frmStartup.Name = "frmStartup"
        Me.frmStartup.Padding = New System.Windows.Forms.Padding(0)
        Me.frmStartup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmStartup.Size = New System.Drawing.Size(185, 89)
        Me.frmStartup.TabIndex = 27
        Me.frmStartup.TabStop = False
        Me.frmStartup.Text = "Startup "
        '
        'frmQuestionOrder
        '
        Me.frmQuestionOrder.BackColor = System.Drawing.Color.Transparent
        Me.frmQuestionOrder.Controls.Add(Me.rbRandom)
        Me.frmQuestionOrder.Controls.Add(Me.rbForward)
        Me.frmQuestionOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmQuestionOrder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmQuestionOrder.Location = New System.Drawing.Point(15, 183)
        Me.frmQuestionOrder.Name = "frmQuestionOrder"
        Me.frmQuestionOrder.Padding = New System.Windows.Forms.Padding(0)
        Me.frmQuestionOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmQuestionOrder.Size = New System.Drawing.Size(185, 41)
        Me.frmQuestionOrder.TabIndex = 31
        Me.frmQuestionOrder.TabStop = False
        Me.frmQuestionOrder.Text = "Quiz Question Order"
        '
        'fraSample1
        '
        Me.fraSample1.BackColor = System.Drawing.Color.Transparent
        Me.fraSample1.Controls.Add(Me.btnPrintFont)
        Me.fraSample1.Controls.Add(Me.btnProgramFont)
        Me.fraSample1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSample1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSample1.Location = New System.Drawing.Point(15, 15)
        Me.fraSample1.Name = "fraSample1"
        Me.fraSample1.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSample1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSample1.Size = New System.Drawing.Size(185, 73)
        Me.fraSample1.TabIndex = 30
        Me.fraSample1.TabStop = False
        Me.fraSample1.Text = "Font size"
        '
        'tabSpeech
        '
        Me.tabSpeech.Controls.Add(Me.lnkLanguageTools)
        Me.tabSpeech.Controls.Add(Me.btnResetAllSettings)
        Me.tabSpeech.Controls.Add(Me.grpLanguages)
        Me.tabSpeech.Controls.Add(Me.grpSpeechRec)
        Me.tabSpeech.Controls.Add(Me.grpTextToSpeech)
        Me.tabSpeech.Location = New System.Drawing.Point(4, 23)
        Me.tabSpeech.Name = "tabSpeech"
        Me.tabSpeech.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpeech.Size = New System.Drawing.Size(448, 299)
        Me.tabSpeech.TabIndex = 1
        Me.tabSpeech.Text = "Language Tools and Reset"
        Me.tabSpeech.UseVisualStyleBackColor = True
        '
        'lnkLanguageTools
        '
        Me.lnkLanguageTools.AutoSize = True
        Me.lnkLanguageTools.Location = New System.Drawing.Point(259, 194)
        Me.lnkLanguageTools.Name = "lnkLanguageTools"
        Me.lnkLanguageTools.Size = New System.Drawing.Size(138, 14)
        Me.lnkLanguageTools.TabIndex = 7
        Me.lnkLanguageTools.TabStop = True
        Me.lnkLanguageTools.Text = "Language and Font Settings"
        '
        'btnResetAllSettings
        '
        Me.btnResetAllSettings.BackColor = System.Drawing.Color.Red
        Me.btnResetAllSettings.ForeColor = System.Drawing.Color.Black
        Me.btnResetAllSettings.GlowColor = System.Drawing.Color.Orange
        Me.btnResetAllSettings.Location = New System.Drawing.Point(262, 230)
        Me.btnResetAllSettings.Name = "btnResetAllSettings"
        Me.btnResetAllSettings.Size = New System.Drawing.Size(180, 40)
        Me.btnResetAllSettings.TabIndex = 6
        Me.btnResetAllSettings.Text = "Reset All Settings"
        '
        'grpLanguages
        '
        Me.grpLanguages.Controls.Add(Me.lstLanguage)
        Me.grpLanguages.Location = New System.Drawing.Point(6, 6)
        Me.grpLanguages.Name = "grpLanguages"
        Me.grpLanguages.Size = New System.Drawing.Size(215, 287)
        Me.grpLanguages.TabIndex = 4
        Me.grpLanguages.TabStop = False
        Me.grpLanguages.Text = "Translate to Language"
        '
        'lstLanguage
        '
        Me.lstLanguage.FormattingEnabled = True
        Me.lstLanguage.ItemHeight = 14
        Me.lstLanguage.Location = New System.Drawing.Point(6, 19)
        Me.lstLanguage.Name = "lstLanguage"
        Me.lstLanguage.Size = New System.Drawing.Size(194, 256)
        Me.lstLanguage.TabIndex = 0
        '
        'grpSpeechRec
        '
        Me.grpSpeechRec.Controls.Add(Me.btnSpeechRecognition)
        Me.grpSpeechRec.Location = New System.Drawing.Point(262, 108)
        Me.grpSpeechRec.Name = "grpSpeechRec"
        Me.grpSpeechRec.Size = New System.Drawing.Size(180, 83)
        Me.grpSpeechRec.TabIndex = 3
        Me.grpSpeechRec.TabStop = False
        Me.grpSpeechRec.Text = "Speech Recognition"
        '
        'btnSpeechRecognition
        '
        Me.btnSpeechRecognition.BackColor = System.Drawing.SystemColors.Control
        Me.btnSpeechRecognition.ForeColor = System.Drawing.Color.Black
        Me.btnSpeechRecognition.GlowColor = System.Drawing.Color.Orange
        Me.btnSpeechRecognition.Location = New System.Drawing.Point(10, 19)
        Me.btnSpeechRecognition.Name = "btnSpeechRecognition"
        Me.btnSpeechRecognition.Size = New System.Drawing.Size(156, 57)
        Me.btnSpeechRecognition.TabIndex = 2
        Me.btnSpeechRecognition.Text = "Set Speech Recognition Options"
        '
        'grpTextToSpeech
        '
        Me.grpTextToSpeech.Controls.Add(Me.btnSpeech)
        Me.grpTextToSpeech.Controls.Add(Me.btnMoreVoices)
        Me.grpTextToSpeech.Location = New System.Drawing.Point(262, 6)
        Me.grpTextToSpeech.Name = "grpTextToSpeech"
        Me.grpTextToSpeech.Size = New System.Drawing.Size(180, 96)
        Me.grpTextToSpeech.TabIndex = 2
        Me.grpTextToSpeech.TabStop = False
        Me.grpTextToSpeech.Text = "Text To Speech"
        '
        'btnSpeech
        '
        Me.btnSpeech.BackColor = System.Drawing.SystemColors.Control
        Me.btnSpeech.ForeColor = System.Drawing.Color.Black
        Me.btnSpeech.GlowColor = System.Drawing.Color.Orange
        Me.btnSpeech.Location = New System.Drawing.Point(10, 24)
        Me.btnSpeech.Name = "btnSpeech"
        Me.btnSpeech.Size = New System.Drawing.Size(75, 57)
        Me.btnSpeech.TabIndex = 0
        Me.btnSpeech.Text = "Voice Choices"
        '
        'btnMoreVoices
        '
        Me.btnMoreVoices.BackColor = System.Drawing.SystemColors.Control
        Me.btnMoreVoices.ForeColor = System.Drawing.Color.Black
        Me.btnMoreVoices.GlowColor = System.Drawing.Color.Orange
        Me.btnMoreVoices.Location = New System.Drawing.Point(91, 24)
        Me.btnMoreVoices.Name = "btnMoreVoices"
        Me.btnMoreVoices.Size = New System.Drawing.Size(75, 57)
        Me.btnMoreVoices.TabIndex = 1
        Me.btnMoreVoices.Text = "More Voices"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(483, 375)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._picOptions_3)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me._picOptions_2)
        Me.Controls.Add(Me._picOptions_1)
        Me.Controls.Add(Me.tcOptions)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(171, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lorvator Options"
        Me._picOptions_3.ResumeLayout(False)
        Me._picOptions_1.ResumeLayout(False)
        Me._picOptions_2.ResumeLayout(False)
        Me.tcOptions.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.frmGrading.ResumeLayout(False)
        Me.frmQuizType.ResumeLayout(False)
        Me.frmStartup.ResumeLayout(False)
        Me.frmQuestionOrder.ResumeLayout(False)
        Me.fraSample1.ResumeLayout(False)
        Me.tabSpeech.ResumeLayout(False)
        Me.tabSpeech.PerformLayout()
        Me.grpLanguages.ResumeLayout(False)
        Me.grpSpeechRec.ResumeLayout(False)
        Me.grpTextToSpeech.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents fraSample4 As System.Windows.Forms.GroupBox
    Public WithEvents _picOptions_3 As System.Windows.Forms.Panel
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents fraSample2 As System.Windows.Forms.GroupBox
    Public WithEvents _picOptions_1 As System.Windows.Forms.Panel
    Public WithEvents _picOptions_2 As System.Windows.Forms.Panel
    Public WithEvents fraSample3 As System.Windows.Forms.GroupBox
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Public WithEvents lblGradingInfo As System.Windows.Forms.Label
    Public WithEvents _optTolerance_0 As WrappingRadioButton
    Public WithEvents _optTolerance_1 As WrappingRadioButton
    Public WithEvents _optTolerance_2 As WrappingRadioButton
    Public WithEvents _optTolerance_3 As WrappingRadioButton
    Public WithEvents _optTolerance_4 As WrappingRadioButton
    Public WithEvents _optTolerance_5 As WrappingRadioButton
    Public WithEvents _optTolerance_6 As WrappingRadioButton
    Public WithEvents chkAccents As System.Windows.Forms.CheckBox
    Public WithEvents frmGrading As System.Windows.Forms.GroupBox
    Public WithEvents chkView As System.Windows.Forms.CheckBox
    Public WithEvents chkQuick As System.Windows.Forms.CheckBox
    Public WithEvents frmStartup As System.Windows.Forms.GroupBox
    Public WithEvents btnProgramFont As Glass.GlassButton
    Public WithEvents btnPrintFont As Glass.GlassButton
    Public WithEvents fraSample1 As System.Windows.Forms.GroupBox
    Public WithEvents rbForward As WrappingRadioButton
    Public WithEvents rbRandom As WrappingRadioButton
    Public WithEvents frmQuestionOrder As System.Windows.Forms.GroupBox
    Public WithEvents chkMultipleChoice As System.Windows.Forms.CheckBox
    Public WithEvents chkFillInBlank As System.Windows.Forms.CheckBox
    Public WithEvents frmQuizType As System.Windows.Forms.GroupBox
    Public WithEvents cmdOK As Glass.GlassButton
    Public WithEvents cmdCancel As Glass.GlassButton
    Public WithEvents cmdApply As Glass.GlassButton
    Friend WithEvents tabSpeech As System.Windows.Forms.TabPage
    Friend WithEvents btnSpeech As Glass.GlassButton
    Friend WithEvents btnMoreVoices As Glass.GlassButton
    Friend WithEvents grpSpeechRec As System.Windows.Forms.GroupBox
    Friend WithEvents btnSpeechRecognition As Glass.GlassButton
    Friend WithEvents grpTextToSpeech As System.Windows.Forms.GroupBox
    Friend WithEvents grpLanguages As System.Windows.Forms.GroupBox
    Friend WithEvents lstLanguage As System.Windows.Forms.ListBox
    Friend WithEvents btnResetAllSettings As Glass.GlassButton
    Friend WithEvents lnkLanguageTools As System.Windows.Forms.LinkLabel
End Class
