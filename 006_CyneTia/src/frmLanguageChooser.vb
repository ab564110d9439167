' Form for picking a language file from a list, which preselects the saved choice or else the
' current UI culture, and saves the selection through shared settings when OK is pressed or the
' form closes.
Imports System.Drawing.Drawing2D
Imports System.IO

Public Class frmLanguageChooser

    Private Sub frmLanguageChooser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing also stores and saves the current selection, so it is kept even without OK, but
        ' only OK reloads the translation matrix.
        language = lstLanguages.SelectedValue

        saveSettings()

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmLanguageChooser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        translateLanguage(Me, Nothing)

        Try
            loadLanguages(lstLanguages)

            Dim index As Long

            ' FindString does a case-insensitive prefix match; a saved path like "lang\German.xml"
            ' searches for "German".
            If language = "" Then
                index = lstLanguages.FindString(System.Globalization.CultureInfo.CurrentUICulture.EnglishName)
            Else
                Dim languageName As String = Path.GetFileNameWithoutExtension(language)
                index = lstLanguages.FindString(languageName)
            End If

            ' If no entry matched, FindString gives -1, SetSelected throws, and the empty Catch
            ' leaves nothing selected.
            lstLanguages.SetSelected(index, True)

        Catch

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        language = lstLanguages.SelectedValue

        saveSettings()
        loadTranslationMatrix(language, translationMatrix)

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmLanguageChooser_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Vertical gradient from light gray at the bottom edge to white at the top, covering the
        ' whole form.
        Dim lgbrush As LinearGradientBrush = New LinearGradientBrush( _
           New Point(Me.Width, Me.Height), New Point(Me.Width, 0), _
           Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(lgbrush, New Rectangle(Point.Empty, Me.Size))
        lgbrush.Dispose()
    End Sub

End Class
