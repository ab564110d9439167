' Shows a four-choice quiz question in a dialog and returns the option the user picks. The
' constructor stores the question, titles and correct answer text. Load fills the four radio
' buttons with the answer and distractors, hides empty slots, clears every check and empties the
' stored answer. OK, Enter or the letters a to d copy the checked option's text back into the
' stored answer and close the dialog with an OK result. Resizing restacks the options so wrapped
' text never overlaps.
Option Strict Off
Option Explicit On

Friend Class frmAskQuestionMultiple
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Slot index 0 to 3 that receives the real answer. The submitted answer is judged by the
	''' chosen text, not by this index.
	''' </summary>
	Private correctAnswer As Short
    ''' <summary>
    ''' Holds the correct answer from construction until load ends, then is emptied and reused for
    ''' the text the user picks.
    ''' </summary>
    Private answerText As String
    Private _allowExit As Boolean

    ''' <summary>
    ''' The optional Boolean defaults to False, so the exit button stays hidden unless True is
    ''' passed.
    ''' </summary>
    Public Sub New(ByRef sQuestion As String, sAnswers As String, Optional ByRef sTitle As String = Nothing, Optional ByRef sFormTitle As String = Nothing, Optional ByRef bAllowExit As Boolean = Nothing)
        MyBase.New()
        Me.AllowExit = False
        Me.InitializeComponent()
        translateLanguage(Me, ToolTip1)
        lblQuestion.Text = convertToQuestion(dirtyString(sQuestion, False))
        lblTitle.Text = sTitle
        Me.Text = sFormTitle
        Me.AllowExit = bAllowExit
        answerText = sAnswers
	End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes this dialog relative to frmStudy before any layout runs.
        CoreClasses.API.adjustWindowSize(Me, frmStudy)
        Me.fillAnswerChoices()
        fixRTL(lblQuestion)
        For Each optAnswer As WrappingRadioButton In New WrappingRadioButton() {_optAnswer_0, _optAnswer_1, _optAnswer_2, _optAnswer_3}
            fixRTL(optAnswer)
            optAnswer.Checked = False
        Next optAnswer

        If Me.AllowExit = True Then
            btnExitCyneTia.Visible = True
        End If

        ' Lays out the controls once before the form first appears, since no resize event has
        ' fired yet.
        Form_Resize(sender, e)
        Me.Show()

    End Sub
 
	Private Sub fillAnswerChoices()
        Dim slot As Long

        ' Next excludes its upper bound, so correctAnswer is 0 to 3, one of the four slots.
        correctAnswer = CShort(rand.Next(0, 4))

        slot = 0

        For Each optAnswer As WrappingRadioButton In New WrappingRadioButton() {Me._optAnswer_0, Me._optAnswer_1, Me._optAnswer_2, Me._optAnswer_3}

            ' An answer of CORRECT or A, in any case, is never placed, so all four slots then take
            ' distractors.
            If slot = correctAnswer And UCase(Me.answerText) <> "CORRECT" And UCase(Me.answerText) <> "A" Then
                optAnswer.Text = Me.answerText
            Else
                ' Receives the answer and the current texts of the first three slots. Earlier
                ' slots already hold this round's text, while later slots still hold the text they
                ' had before.
                optAnswer.Text = findDistractor(Me.answerText, Me._optAnswer_0.Text, Me._optAnswer_1.Text, Me._optAnswer_2.Text, 0)
            End If
            slot += 1
        Next

        ' This check runs before dirtyString below, so it compares against the raw distractor
        ' text: "null" is what findDistractor returns when it has no more choices.
        For Each optAnswer As WrappingRadioButton In New WrappingRadioButton() {Me._optAnswer_0, Me._optAnswer_1, Me._optAnswer_2, Me._optAnswer_3}
            If optAnswer.Text = "null" Then
                optAnswer.Visible = False
                optAnswer.Visible = False
            Else
                optAnswer.Visible = True
                optAnswer.Visible = True
            End If
        Next optAnswer
        ' Sets the question font from the shared program font. Form_Resize later reads
        ' lblQuestion.Font back into that same shared value.
        lblQuestion.Font = programFont

        Dim optAnswers As Object() = New Object() {_optAnswer_0, _optAnswer_1, _optAnswer_2, _optAnswer_3}

        For Each optAnswerItem As Object In optAnswers
            optAnswerItem.Font = programFont
        Next optAnswerItem

        For Each optAnswerItem As Object In optAnswers
            optAnswerItem.Text = dirtyString(optAnswerItem.Text, False)
            optAnswerItem.Checked = False
        Next optAnswerItem

        ' Must run last because it empties answerText, which the loop above reads. Answer stays
        ' empty until OK copies a checked choice into it.
        focusAndDeselectFrmStudyOptions()

    End Sub

    ''' <summary>
    ''' Selecting the first option, then checking and unchecking it, leaves focus on it with no
    ''' option checked.
    ''' </summary>
    Public Sub focusAndDeselectFrmStudyOptions()
        _optAnswer_0.Select()
        _optAnswer_0.Checked = True
        _optAnswer_0.Checked = False
        answerText = String.Empty

    End Sub

    Public Property Question As String
        Get
            Question = Me.lblQuestion.Text
        End Get
        Set(ByVal value As String)
            ' The setter cleans and formats the text the same way the constructor does. The getter
            ' returns the formatted label text, not the raw input.
            Me.lblQuestion.Text = convertToQuestion(dirtyString(value, False))
        End Set
    End Property

    Public Property Title As String
        Get
            Title = lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
        End Set
    End Property

    Public Property Answer As String
        Get
            Answer = answerText
        End Get
        Set(value As String)
            answerText = value
        End Set
    End Property

    Public Property AllowExit As Boolean
        Get
            AllowExit = _allowExit
        End Get

        Set(Value As Boolean)
            _allowExit = Value
        End Set
    End Property

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Only one option can be checked at a time, so at most one text is copied.
        For Each optAnswerItem As Object In New Object() {_optAnswer_0, _optAnswer_1, _optAnswer_2, _optAnswer_3}

            If optAnswerItem.Checked = True Then
                Me.answerText = optAnswerItem.Text
            End If

        Next optAnswerItem

        ' With nothing checked, answerText is still empty from load, so the dialog stays open and
        ' asks again.
        If Me.answerText = String.Empty Then
            MsgBox("Please answer the question", MsgBoxStyle.OkOnly, "Answer")
        Else
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnClose_KeyPress(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles btnClose.KeyPress
        Dim keyAscii As Short = Asc(eventArgs.KeyChar)
        ' Keys.Return is character code 13, so pressing Enter on the button behaves like a click.
        If keyAscii = System.Windows.Forms.Keys.Return Then btnClose_Click(btnClose, New System.EventArgs())
        If keyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Form_KeyPress(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	''' <summary>
	''' Colours the title by its wording, choosing one colour for "Correct", a second for the
	''' incorrect cases and a system colour otherwise. The second test checks the form caption, or
	''' checks the label against two exact uppercase spellings.
	''' </summary>
	Private Sub lblTitle_Change()
		On Error GoTo Err_lblTitle_Change
10:         If UCase(lblTitle.Text) = UCase("Correct") Or lblTitle.Text = "CORRECT" Then
20:             lblTitle.ForeColor = ColorTranslator.FromOle(&HFF)
            ElseIf UCase(Me.Text) = UCase("Incorrect") Or lblTitle.Text = "NOT CORRECT" _
            Or lblTitle.Text = "INCORRECT" Then
30:             lblTitle.ForeColor = ColorTranslator.FromOle(&HC000)
            Else
40:             lblTitle.ForeColor = ColorTranslator.FromOle(&H80000012)
50:         End If
		
		Exit Sub
		
Err_lblTitle_Change: 
		' Erl reports the numbered label (10 to 50) of the statement that failed.
		MsgBox("lblTitle_Change" & vbCrLf & vbCrLf & Err.Description & " " & Erl)
    End Sub
	
	Private Sub keyDown_Renamed(ByRef iKeyCode As Short)

        If iKeyCode = Keys.Return Then
            btnClose_Click(btnClose, New System.EventArgs())
        End If

    End Sub
	
	Private Sub answerButton_KeyPress(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles _optAnswer_3.KeyPress, _optAnswer_2.KeyPress, _optAnswer_1.KeyPress, _optAnswer_0.KeyPress
        ' Enter submits whatever is checked. Lowercase a to d check the matching option and submit
        ' at once. Uppercase letters do nothing here.
        If eventArgs.KeyChar = Char.ConvertFromUtf32(Keys.Enter) Then
            btnClose_Click(btnClose, New System.EventArgs())
        ElseIf eventArgs.KeyChar = "a" Then
            _optAnswer_0.Checked = True
            btnClose_Click(btnClose, New System.EventArgs())
        ElseIf eventArgs.KeyChar = "b" Then
            _optAnswer_1.Checked = True
            btnClose_Click(btnClose, New System.EventArgs())
        ElseIf eventArgs.KeyChar = "c" Then
            _optAnswer_2.Checked = True
            btnClose_Click(btnClose, New System.EventArgs())
        ElseIf eventArgs.KeyChar = "d" Then
            _optAnswer_3.Checked = True
            btnClose_Click(btnClose, New System.EventArgs())
        End If

    End Sub

    Private Sub Arrange()
    End Sub

    Private Sub optAnswer0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _optAnswer_0.Click
        _optAnswer_0.Checked = True
    End Sub

    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Any error in the layout jumps to an empty handler, so it is dropped silently.
        On Error GoTo Err_Form_Resize

		Me.Arrange()
        programFont = lblQuestion.Font

        ' The sizes are converted to twips by multiplying by 15. A width of 300 gives 4500, which
        ' is below 5000, so the width is raised to 333. Height is checked only when the width is
        ' already large enough.
        If 15 * Me.Width < 5000 Then
            Me.Width = 333
        ElseIf 15 * Height < 5000 Then
            Me.Height = 367
        End If

        ' The 1/15 factor turns twips back into pixels. For a form width of 400: (6000 − 400)/15 ≈
        ' 373 for both labels, and the button's left edge is (6000 − 1300)/15 ≈ 313.
        lblTitle.Width = 0.06666666666666667 * (15 * Me.Width - 400)
        lblQuestion.Width = 0.06666666666666667 * (15 * Me.Width - 400)
        btnClose.Left = 0.06666666666666667 * (15 * Me.Width - 1300)
        btnClose.Top = 0.06666666666666667 * (15 * Me.Height - 1250)
        lblEnter.Top = 0.06666666666666667 * (15 * Me.Height - 750)

        resizeMultipleAnswers()

        Exit Sub

Err_Form_Resize: 

    End Sub

    ''' <summary>
    ''' Runs on every option text change and every panel resize, so wrapped text always restacks.
    ''' </summary>
    Public Sub resizeMultipleAnswers() Handles _optAnswer_3.TextChanged, _optAnswer_2.TextChanged, _optAnswer_1.TextChanged, _optAnswer_0.TextChanged

        fixRTL(_optAnswer_0)
        fixRTL(_optAnswer_1)
        fixRTL(_optAnswer_2)
        fixRTL(_optAnswer_3)

        'WINDOWS WIDTH ISSUE WITH DOTNET

        _optAnswer_0.MaximumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)
        ' The same minimum and maximum width pins each option at the panel width minus 55. A
        ' height of 0 leaves height unbounded, so long text wraps and grows taller.
        _optAnswer_1.MaximumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)
        _optAnswer_2.MaximumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)
        _optAnswer_3.MaximumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)

        _optAnswer_0.MinimumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)
        _optAnswer_1.MinimumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)
        _optAnswer_2.MinimumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)
        _optAnswer_3.MinimumSize = New System.Drawing.Size((pnlAnswer.Width - 55), 0)

        ' Stacks the options with 6 pixels between them. If option 0 is at top 10 and 40 tall,
        ' option 1 starts at 56.
        _optAnswer_1.Top = _optAnswer_0.Top + _optAnswer_0.Height + 6
        _optAnswer_2.Top = _optAnswer_1.Top + _optAnswer_1.Height + 6
        _optAnswer_3.Top = _optAnswer_2.Top + _optAnswer_2.Height + 6

        ' Centres each number label on its option, less 11. For top 10 and height 40 this gives 10
        ' + 20 − 11 = 19.
        _lblNumber_0.Top = _optAnswer_0.Top + ((_optAnswer_0.Height) / 2) - 11
        _lblNumber_1.Top = _optAnswer_1.Top + ((_optAnswer_1.Height) / 2) - 11
        _lblNumber_2.Top = _optAnswer_2.Top + ((_optAnswer_2.Height) / 2) - 11
        _lblNumber_3.Top = _optAnswer_3.Top + ((_optAnswer_3.Height) / 2) - 11

    End Sub

    Private Sub grpAnswer_Enter(ByVal sender As System.Object, ByVal e As EventArgs) Handles grpAnswer.Enter

    End Sub

    Private Sub lblQuestion_TextChanged(sender As Object, e As EventArgs) Handles lblQuestion.TextChanged
        fixRTL(lblQuestion)
    End Sub

    Private Sub pnlAnswer_Resize(sender As Object, e As EventArgs) Handles pnlAnswer.Resize
        resizeMultipleAnswers()
    End Sub

    Private Sub ans0_textChanged(sender As Object, e As EventArgs) Handles _optAnswer_3.TextChanged, _optAnswer_2.TextChanged, _optAnswer_1.TextChanged, _optAnswer_0.TextChanged

    End Sub

    Private Sub btnHint_Click(sender As Object, e As EventArgs) Handles btnHint.Click
        ' Shows the hint for the study position held in the shared currentPos.
        MsgBox(Module1.getHint(currentPos), MsgBoxStyle.OkOnly, "Hint")
    End Sub

    Private Sub pnlAnswer_Paint(sender As Object, e As PaintEventArgs) Handles pnlAnswer.Paint

    End Sub

    Private Sub frmAskQuestionMultiple_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Dim p1 As Point = New Point(Me.Width, Me.Height)
        Dim p2 As Point = New Point(Me.Width, 0)

        ' The gradient runs from the bottom-right corner up to the top-right corner, light grey at
        ' the bottom fading to white at the top.
        Dim b As New System.Drawing.Drawing2D.LinearGradientBrush(p1, p2, Color.FromArgb(232, 232, 232),
                                          Color.FromArgb(255, 255, 255))

        e.Graphics.FillRectangle(b, New Rectangle(Point.Empty, Me.Size))
        ' The brush is created on every paint, so it is disposed here to release its GDI resource.
        b.Dispose()
    End Sub

End Class
