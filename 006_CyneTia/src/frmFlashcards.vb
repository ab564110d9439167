''' <summary>
''' Runs a flashcard study window over the shared question list. The 1-based index in
''' currentQuestion decides which entry's question and answer are shown. Next and previous wrap
''' around the range 1 to questionCount. The correct and wrong buttons update the entry's counters
''' and streak, then let findNextQuestionToStudy pick the following card and store it in both
''' currentPos and currentQuestion. The button handlers check questionCount first and, when it is
''' below 1, send the user to the study form's view-all menu instead. Loading sets the index to 1
''' before showing the first question.
''' </summary>
Friend Class frmFlashcards
	Dim frmCorrect As New frmCorrect
	''' <summary>
	''' Position in list, starting at 1. It is declared without a type, so it holds an Object.
	''' </summary>
	Dim currentQuestion
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
	Private Sub btnQuestionShow_Click()
		If questionCount >= 1 Then
			txtQuestion.Text = dirtyString(list(currentQuestion).questionText)
		End If
	End Sub
	Private Sub btnAnswerShow_Click()
		If questionCount >= 1 Then txtAnswer.Text = dirtyString(list(currentQuestion).answer)
	End Sub
	Private Sub btnNext_Click()
		' Wraps forward: with questionCount 3, index 3 becomes 1. With no questions the index is
		' set to 1 and nothing is shown.
		If currentQuestion < questionCount Then
			currentQuestion = currentQuestion + 1
		Else
			currentQuestion = 1
		End If
		If questionCount >= 1 Then
			btnQuestionShow_Click()
		End If
		txtAnswer.Text = String.Empty
	End Sub
	Private Sub btnPrev_Click()
		' Wraps backward: with 3 questions, index 1 becomes 3. With none, the index is left
		' unchanged.
		If currentQuestion > 1 Then
			currentQuestion = currentQuestion - 1
        ElseIf questionCount >= 1 Then
			currentQuestion = questionCount
		End If
		If questionCount >= 1 Then
			btnQuestionShow_Click()
		End If
		txtAnswer.Text = String.Empty
	End Sub
	Private Sub btnCorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorrect.Click
		' Returns before touching list, so an empty set never indexes an entry.
		If questionCount < 1 Then
			MsgBox("No questions available", MsgBoxStyle.OkOnly, "")
			OBVATO.[Global].StudyForm.mnuViewAll.PerformClick()
			Exit Sub
		End If
		list(currentQuestion).timesRight = list(currentQuestion).timesRight + 1
		list(currentQuestion).streak = list(currentQuestion).streak + 1
		' The chooser's result replaces the index, so next and previous move on from the card it
		' picked.
		currentPos = findNextQuestionToStudy
		currentQuestion = currentPos
		txtQuestion.Text = dirtyString(list(currentPos).questionText)
		txtAnswer.Text = ""
	End Sub
	Private Sub btnAnswerShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAnswer.Click
		If questionCount < 1 Then
			MsgBox("No questions available", MsgBoxStyle.OkOnly, "")
			OBVATO.[Global].StudyForm.mnuViewAll.PerformClick()
			Exit Sub
		Else
			btnAnswerShow_Click()
		End If
	End Sub
	
    Private Sub btnAnswerWrong_Click(ByRef Cancel As Boolean)
		
	End Sub
    Private Sub btnWrong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrong.Click
        If questionCount < 1 Then
            MsgBox("No questions available", MsgBoxStyle.OkOnly, "")
            OBVATO.[Global].StudyForm.mnuViewAll.PerformClick()
            Exit Sub
        End If

        ' timesWrong grows only while it is below timesRight + 1, so repeated wrong answers stop
        ' at one more than the right count. The streak resets in every case.
        If list(currentQuestion).timesWrong < list(currentQuestion).timesRight + 1 Then
            list(currentQuestion).timesWrong = list(currentQuestion).timesWrong + 1
        End If
        list(currentQuestion).streak = 0

        currentPos = findNextQuestionToStudy()
        currentQuestion = currentPos
        txtQuestion.Text = dirtyString(list(currentPos).questionText)
        txtAnswer.Text = ""
    End Sub
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to err_ and ends loading with the remaining steps skipped.
        On Error GoTo err_
        Me.MaximizedBounds = New System.Drawing.Rectangle(0, 0, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
        CoreClasses.API.adjustWindowSize(Me, frmStudy)

        translateLanguage(Me, ToolTip1)

        txtQuestion.Font = programFont
        txtAnswer.Font = programFont
        txtQuestion.Font = programFont
        txtAnswer.Font = programFont

        currentQuestion = 1
        btnQuestionShow_Click()

        Exit Sub
err_:
    End Sub
    Private Sub frmFlashcards_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The gradient runs from light gray at the bottom edge to white at the top. The brush is
        ' disposed once the fill is done.
        Dim linBr As New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Point(Me.Width, Me.Height), New System.Drawing.Point(Me.Width, 0), System.Drawing.Color.FromArgb(232, 232, 232), System.Drawing.Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(linBr, New System.Drawing.Rectangle(System.Drawing.Point.Empty, Me.Size))
        linBr.Dispose()
    End Sub
    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        On Error GoTo err_
        ' Each box gets half the form width less 13.33. A form width of 800 gives 386.67, stored
        ' as 387, and the answer box then starts at 387 + 13.33, stored as 400.
        txtQuestion.Width = (1 / 15) * ((15 * Me.Width / 2) - 200)
        txtAnswer.Width = (1 / 15) * ((15 * Me.Width / 2) - 200)
        txtAnswer.Left = (1 / 15) * ((15 * txtQuestion.Width) + 200)
        ' Both boxes stretch down to 10 pixels above the show-answer button.
        txtQuestion.Height = btnShowAnswer.Top - txtQuestion.Top - 10
        txtAnswer.Height = btnShowAnswer.Top - txtAnswer.Top - 10
        lblAnswer.Left = txtAnswer.Left
        Exit Sub
err_:
    End Sub
	Private Sub txtAnswer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnswer.TextChanged
		fixRTL(txtAnswer)
	End Sub
	Private Sub txtQuestion_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuestion.TextChanged
		fixRTL(txtQuestion)
	End Sub
	Private Sub GlassButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GlassButton1.Click
		Dim frmFlashCardViewer As New frmFlashCardViewer
		frmFlashCardViewer.Show()
	End Sub
End Class
