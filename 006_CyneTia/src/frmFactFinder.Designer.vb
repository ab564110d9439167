<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactFinder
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactFinder))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAddQuestions = New System.Windows.Forms.CheckBox
        Me.txtQuestions = New System.Windows.Forms.TextBox
        Me.txtTerm = New System.Windows.Forms.TextBox
        Me.txtDefinition = New System.Windows.Forms.TextBox
        Me.txtEndAnswer = New System.Windows.Forms.TextBox
        Me.txtBeginAnswer = New System.Windows.Forms.TextBox
        Me.txtEndSection = New System.Windows.Forms.TextBox
        Me.txtBeginSection = New System.Windows.Forms.TextBox
        Me.txtEndQuestion = New System.Windows.Forms.TextBox
        Me.txtBeginQuestion = New System.Windows.Forms.TextBox
        Me.txtReasults = New System.Windows.Forms.TextBox
        Me.btnProcess = New Glass.GlassButton
        Me.txtUrl = New System.Windows.Forms.TextBox
        Me.lblEndAnswer = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'chkAddQuestions
        '
        Me.chkAddQuestions.BackColor = System.Drawing.Color.Transparent
        Me.chkAddQuestions.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddQuestions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddQuestions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddQuestions.Location = New System.Drawing.Point(1104, 84)
        Me.chkAddQuestions.Name = "chkAddQuestions"
        Me.chkAddQuestions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddQuestions.Size = New System.Drawing.Size(89, 33)
        Me.chkAddQuestions.TabIndex = 19
        Me.chkAddQuestions.Text = "Add 2 Questions"
        Me.chkAddQuestions.UseVisualStyleBackColor = False
        '
        'txtQuestions
        '
        Me.txtQuestions.AcceptsReturn = True
        Me.txtQuestions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuestions.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuestions.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuestions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuestions.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuestions.Location = New System.Drawing.Point(751, 124)
        Me.txtQuestions.MaxLength = 0
        Me.txtQuestions.Multiline = True
        Me.txtQuestions.Name = "txtQuestions"
        Me.txtQuestions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuestions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestions.Size = New System.Drawing.Size(1340, 499)
        Me.txtQuestions.TabIndex = 9
        '
        'txtTerm
        '
        Me.txtTerm.AcceptsReturn = True
        Me.txtTerm.BackColor = System.Drawing.SystemColors.Window
        Me.txtTerm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTerm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTerm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTerm.Location = New System.Drawing.Point(104, 84)
        Me.txtTerm.MaxLength = 0
        Me.txtTerm.Name = "txtTerm"
        Me.txtTerm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTerm.Size = New System.Drawing.Size(81, 20)
        Me.txtTerm.TabIndex = 18
        Me.txtTerm.Tag = "1"
        Me.txtTerm.Text = "Term"
        Me.txtTerm.Visible = False
        '
        'txtDefinition
        '
        Me.txtDefinition.AcceptsReturn = True
        Me.txtDefinition.BackColor = System.Drawing.SystemColors.Window
        Me.txtDefinition.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDefinition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefinition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDefinition.Location = New System.Drawing.Point(8, 84)
        Me.txtDefinition.MaxLength = 0
        Me.txtDefinition.Name = "txtDefinition"
        Me.txtDefinition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDefinition.Size = New System.Drawing.Size(81, 20)
        Me.txtDefinition.TabIndex = 17
        Me.txtDefinition.Tag = "1"
        Me.txtDefinition.Text = "Term"
        Me.txtDefinition.Visible = False
        '
        'txtEndAnswer
        '
        Me.txtEndAnswer.AcceptsReturn = True
        Me.txtEndAnswer.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndAnswer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndAnswer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndAnswer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEndAnswer.Location = New System.Drawing.Point(856, 92)
        Me.txtEndAnswer.MaxLength = 0
        Me.txtEndAnswer.Name = "txtEndAnswer"
        Me.txtEndAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndAnswer.Size = New System.Drawing.Size(241, 20)
        Me.txtEndAnswer.TabIndex = 6
        Me.txtEndAnswer.Tag = "1"
        Me.txtEndAnswer.Text = "</Q>"
        '
        'txtBeginAnswer
        '
        Me.txtBeginAnswer.AcceptsReturn = True
        Me.txtBeginAnswer.BackColor = System.Drawing.SystemColors.Window
        Me.txtBeginAnswer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBeginAnswer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeginAnswer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBeginAnswer.Location = New System.Drawing.Point(856, 44)
        Me.txtBeginAnswer.MaxLength = 0
        Me.txtBeginAnswer.Name = "txtBeginAnswer"
        Me.txtBeginAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBeginAnswer.Size = New System.Drawing.Size(241, 20)
        Me.txtBeginAnswer.TabIndex = 5
        Me.txtBeginAnswer.Tag = "1"
        Me.txtBeginAnswer.Text = "<answer>"
        '
        'txtEndSection
        '
        Me.txtEndSection.AcceptsReturn = True
        Me.txtEndSection.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndSection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndSection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEndSection.Location = New System.Drawing.Point(424, 92)
        Me.txtEndSection.MaxLength = 0
        Me.txtEndSection.Name = "txtEndSection"
        Me.txtEndSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndSection.Size = New System.Drawing.Size(209, 20)
        Me.txtEndSection.TabIndex = 2
        Me.txtEndSection.Tag = "1"
        Me.txtEndSection.Text = "</Topic>"
        '
        'txtBeginSection
        '
        Me.txtBeginSection.AcceptsReturn = True
        Me.txtBeginSection.BackColor = System.Drawing.SystemColors.Window
        Me.txtBeginSection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBeginSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeginSection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBeginSection.Location = New System.Drawing.Point(424, 44)
        Me.txtBeginSection.MaxLength = 0
        Me.txtBeginSection.Name = "txtBeginSection"
        Me.txtBeginSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBeginSection.Size = New System.Drawing.Size(209, 20)
        Me.txtBeginSection.TabIndex = 1
        Me.txtBeginSection.Tag = "1"
        Me.txtBeginSection.Text = "<topic"
        '
        'txtEndQuestion
        '
        Me.txtEndQuestion.AcceptsReturn = True
        Me.txtEndQuestion.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndQuestion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndQuestion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEndQuestion.Location = New System.Drawing.Point(640, 92)
        Me.txtEndQuestion.MaxLength = 0
        Me.txtEndQuestion.Name = "txtEndQuestion"
        Me.txtEndQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndQuestion.Size = New System.Drawing.Size(209, 20)
        Me.txtEndQuestion.TabIndex = 4
        Me.txtEndQuestion.Tag = "1"
        Me.txtEndQuestion.Text = "</section>"
        '
        'txtBeginQuestion
        '
        Me.txtBeginQuestion.AcceptsReturn = True
        Me.txtBeginQuestion.BackColor = System.Drawing.SystemColors.Window
        Me.txtBeginQuestion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBeginQuestion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeginQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBeginQuestion.Location = New System.Drawing.Point(640, 44)
        Me.txtBeginQuestion.MaxLength = 0
        Me.txtBeginQuestion.Name = "txtBeginQuestion"
        Me.txtBeginQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBeginQuestion.Size = New System.Drawing.Size(209, 20)
        Me.txtBeginQuestion.TabIndex = 3
        Me.txtBeginQuestion.Tag = "1"
        Me.txtBeginQuestion.Text = "<section"
        '
        'txtReasults
        '
        Me.txtReasults.AcceptsReturn = True
        Me.txtReasults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtReasults.BackColor = System.Drawing.SystemColors.Window
        Me.txtReasults.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReasults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReasults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReasults.Location = New System.Drawing.Point(8, 124)
        Me.txtReasults.MaxLength = 0
        Me.txtReasults.Multiline = True
        Me.txtReasults.Name = "txtReasults"
        Me.txtReasults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReasults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReasults.Size = New System.Drawing.Size(737, 499)
        Me.txtReasults.TabIndex = 8
        '
        'btnProcess
        '
        Me.btnProcess.BackColor = System.Drawing.SystemColors.Control
        Me.btnProcess.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnProcess.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnProcess.GlowColor = System.Drawing.Color.Orange
        Me.btnProcess.Location = New System.Drawing.Point(1104, 28)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnProcess.Size = New System.Drawing.Size(81, 49)
        Me.btnProcess.TabIndex = 7
        Me.btnProcess.Text = "Find"
        '
        'txtUrl
        '
        Me.txtUrl.AcceptsReturn = True
        Me.txtUrl.BackColor = System.Drawing.SystemColors.Window
        Me.txtUrl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUrl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUrl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUrl.Location = New System.Drawing.Point(8, 44)
        Me.txtUrl.MaxLength = 0
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrl.Size = New System.Drawing.Size(409, 20)
        Me.txtUrl.TabIndex = 0
        Me.txtUrl.Tag = "1"
        Me.txtUrl.Text = "http://www.microsoft.com/en/us/enterprise/D8cc2143.aspx"
        '
        'lblEndAnswer
        '
        Me.lblEndAnswer.BackColor = System.Drawing.Color.Transparent
        Me.lblEndAnswer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEndAnswer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndAnswer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndAnswer.Location = New System.Drawing.Point(856, 76)
        Me.lblEndAnswer.Name = "lblEndAnswer"
        Me.lblEndAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEndAnswer.Size = New System.Drawing.Size(81, 17)
        Me.lblEndAnswer.TabIndex = 16
        Me.lblEndAnswer.Text = "End Answer"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(856, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(81, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Begin Answer"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(424, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "End Section"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(640, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "End Question"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(640, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(129, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Begin Question"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(424, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Begin Section"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Page URL"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 2)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(2072, 23)
        Me.ProgressBar1.TabIndex = 20
        Me.ProgressBar1.Visible = False
        '
        'frmFactFinder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1190, 497)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.chkAddQuestions)
        Me.Controls.Add(Me.txtQuestions)
        Me.Controls.Add(Me.txtTerm)
        Me.Controls.Add(Me.txtDefinition)
        Me.Controls.Add(Me.txtEndAnswer)
        Me.Controls.Add(Me.txtBeginAnswer)
        Me.Controls.Add(Me.txtEndSection)
        Me.Controls.Add(Me.txtBeginSection)
        Me.Controls.Add(Me.txtEndQuestion)
        Me.Controls.Add(Me.txtBeginQuestion)
        Me.Controls.Add(Me.txtReasults)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.txtUrl)
        Me.Controls.Add(Me.lblEndAnswer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFactFinder"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fact Finder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkAddQuestions As System.Windows.Forms.CheckBox
    Public WithEvents txtQuestions As System.Windows.Forms.TextBox
    Public WithEvents txtTerm As System.Windows.Forms.TextBox
    Public WithEvents txtDefinition As System.Windows.Forms.TextBox
    Public WithEvents txtEndAnswer As System.Windows.Forms.TextBox
    Public WithEvents txtBeginAnswer As System.Windows.Forms.TextBox
    Public WithEvents txtEndSection As System.Windows.Forms.TextBox
    Public WithEvents txtBeginSection As System.Windows.Forms.TextBox
    Public WithEvents txtEndQuestion As System.Windows.Forms.TextBox
    Public WithEvents txtBeginQuestion As System.Windows.Forms.TextBox
    Public WithEvents txtReasults As System.Windows.Forms.TextBox
    Public WithEvents btnProcess As Glass.GlassButton
    Public WithEvents txtUrl As System.Windows.Forms.TextBox
    Public WithEvents lblEndAnswer As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
