''' <summary>
''' Shows the cards one at a time in large type. A click turns the card over; a click on the
''' answer goes on to the next card, and after the last card back to the first.
''' </summary>
Friend Class frmFlashCardViewer
    Dim card As Integer = 1
    Dim showingAnswer As Boolean

    Private Sub frmFlashCardViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        translateLanguage(Me, Nothing)
        lblCard.Font = New Font(programFont.FontFamily, 24)
        showCard()
    End Sub

    Private Sub showCard()
        If showingAnswer Then
            lblCard.Text = dirtyString(list(card).answer)
        Else
            lblCard.Text = dirtyString(list(card).questionText)
        End If
        fixRTL(lblCard)
    End Sub

    Private Sub lblCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCard.Click
        If showingAnswer Then card = card Mod questionCount + 1
        showingAnswer = Not showingAnswer
        showCard()
    End Sub
End Class
