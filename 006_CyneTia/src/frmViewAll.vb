''' <summary>
''' The card list: one row per question, with its number, answer and question. Double-clicking a
''' row opens that card in frmEditQuestions, which writes it back and refreshes this list.
''' </summary>
Friend Class frmViewAll

    Public Sub refreshViewAll()
        questionList.Rows.Clear()
        For i As Integer = 1 To questionCount
            questionList.Rows.Add(i, list(i).answer, list(i).questionText)
        Next
    End Sub

    Public Sub refreshMultipleAnswers()
        refreshViewAll()
    End Sub

    Public Sub applySettingsAndFonts()
        questionList.Font = programFont
    End Sub

    Private Sub frmViewAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        translateLanguage(Me, Nothing)
        applySettingsAndFonts()
        refreshViewAll()
    End Sub

    Private Sub questionList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles questionList.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        tempQuestNumber = questionList.Rows(e.RowIndex).Cells(0).Value
        tempQuestion = list(tempQuestNumber).questionText
        tempAnswer = list(tempQuestNumber).answer
        frmEditQuestions.Show()
    End Sub
End Class
