''' <summary>
''' Edits one question and answer pair. On load, the two text boxes are filled from tempQuestion and
''' tempAnswer through dirtyString. On closing, the text is passed through cleanString and written
''' back into list(tempQuestNumber), and frmViewAll is refreshed. The Resize handler keeps the two
''' boxes side by side.
''' </summary>
Friend Class frmEditQuestions
    Inherits System.Windows.Forms.Form
    Dim correctForm As New frmCorrect

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        On Error GoTo errorS
        ' If either write raises an error, control jumps past Me.Close, so the form stays open.
        list(tempQuestNumber).questionText = cleanString(txtQuestion.Text)
        list(tempQuestNumber).answer = cleanString(txtAnswer.Text)
        Me.Close()
errorS:
    End Sub


    Private Sub editquestions_Load()

    End Sub

    Private Sub editquestions_Resize()

        btnClose_Click(btnClose, New System.EventArgs())

    End Sub

    Private Sub editquestions_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    
    Private Sub editquestions_Load_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        MaximizedBounds = New Rectangle(0, 0, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
        CoreClasses.API.adjustWindowSize(Me, frmStudy)

        Call translateLanguage(Me, ToolTip1)

        txtQuestion.Font = programFont
        txtQuestion.Font = programFont
        txtQuestion.Refresh()
        txtAnswer.Font = programFont
        txtAnswer.Font = programFont
        txtAnswer.Refresh()


        ' Stored text is converted with dirtyString for display; saving converts it back with
        ' cleanString.
        txtAnswer.Text = dirtyString(tempAnswer, False)
        txtQuestion.Text = dirtyString(tempQuestion, False)
    End Sub
    Private Sub btnClose_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        On Error GoTo errorS


        ' Sizes are scaled by 15 into twip-style units. A width below 400 (15*400 = 6000) snaps
        ' back to 400, and a height below 200 snaps to 233.
        If 15 * Me.Width < 6000 Then
            Me.Width = 400
        End If

        If 15 * Me.Height < 3000 Then
            Me.Height = 233
        End If

        ' Multiplying by 1/15 returns to pixels, so each box is Width/2 minus about 13. For
        ' example, Width 800 gives (6000-200)/15 = 386.67, stored as 387.
        txtQuestion.Width = 0.06666666666666667 * (15 * Me.Width / 2 - 200)

        txtAnswer.Width = 0.06666666666666667 * (15 * Me.Width / 2 - 200)
        ' The answer box starts about 13 pixels right of the question box: with a width of 387,
        ' (5805+200)/15 = 400.33, giving 400.
        txtAnswer.Left = 0.06666666666666667 * (15 * txtQuestion.Width + 200)

        ' Height 400 gives (6000-1700)/15 = 286.67, so the boxes leave about 113 pixels for the
        ' labels and buttons.
        txtQuestion.Height = 0.06666666666666667 * (15 * Me.Height - 1700)

        txtAnswer.Height = 0.06666666666666667 * (15 * Me.Height - 1700)
        lblAnswer.Left = txtAnswer.Left
        Exit Sub
errorS:

    End Sub


    Private Sub editquestions_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        On Error Resume Next


        ' The write-back happens only when at least one question exists.
        If questionCount > 0 Then


            list(tempQuestNumber).questionText = cleanString(txtQuestion.Text)

            list(tempQuestNumber).answer = cleanString(txtAnswer.Text)

            frmViewAll.refreshViewAll()

        End If

    End Sub

    Private Sub txtAnswer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnswer.TextChanged
        ' Runs on every change, including the load assignments and the swap in btnReverse_Click.
        fixRTL(txtAnswer)
    End Sub

    Private Sub txtQuestion_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuestion.TextChanged
        fixRTL(txtQuestion)
    End Sub

    Private Sub btnReverse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnReverse.Click
        Dim tempHolderQ As String
        tempHolderQ = txtQuestion.Text
        txtQuestion.Text = txtAnswer.Text
        ' The swapped text is saved when the form closes.
        txtAnswer.Text = tempHolderQ

    End Sub

    Private Sub editquestions_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim backBrush As Drawing2D.LinearGradientBrush

        ' The gradient runs from light gray at the bottom edge to white at the top.
        backBrush = New Drawing2D.LinearGradientBrush( _
        New Point(Width, Height), New Point(Width, 0), _
        Color.FromArgb(232, 232, 232), _
        Color.FromArgb(255, 255, 255))


        eventArgs.Graphics.FillRectangle(backBrush, New Rectangle(Point.Empty, Size))
        backBrush.Dispose()

    End Sub

    Private Sub lblAnswer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub


End Class
