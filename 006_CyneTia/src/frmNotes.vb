''' <summary>
''' The notes of the open study set (studyNotes); they are saved with the set.
''' </summary>
Friend Class frmNotes

    Public Sub loadNotes()
        txtNotes.Text = studyNotes
    End Sub

    Private Sub frmNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        translateLanguage(Me, Nothing)
        txtNotes.Font = programFont
        loadNotes()
    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        If studyNotes <> txtNotes.Text Then
            studyNotes = txtNotes.Text
            needToSave = True
        End If
    End Sub
End Class
