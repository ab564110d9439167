Imports System.Drawing.Drawing2D

Friend Class frmAbout
    Inherits System.Windows.Forms.Form
    Dim correct As New frmCorrect

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load()

    End Sub

    Private Sub cmdOK_Click()
        Close()
    End Sub

    Private Sub frmAbout_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is set before the Try, so it stays even when reading the version or
        ' translating fails.
        Text = "About " & My.Application.Info.Title
        ' Any exception here is swallowed, leaving the rest of the load steps skipped without
        ' notice.
        Try
            lblVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
            translateLanguage(Me, ToolTip1)
        Catch
        End Try
    End Sub

    Private Sub lblSupportForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSupportForm.Click
        Process.Start("https://www.example-tech.example/support-form")
    End Sub

    Private Sub lblEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEmail.Click
        Process.Start("https://support.aol.com/gp/aol/support/support_call_confirm.html")
    End Sub

    Private Sub lblWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWebsite.Click
        Process.Start("https://support.aol.com/gp/aol/support/support_call_confirm.html")
    End Sub

    Private Sub lblForum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblForum.Click
        Process.Start("https://support.aol.com/gp/aol/support/support_call_confirm.html")
    End Sub


    Private Sub lblVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVersion.Click

    End Sub


    Private Sub frmAbout_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Both points share x, so the gradient is vertical: gray 232 at the bottom, white at the
        ' top.
        Dim FormLinearGradientBrush As New LinearGradientBrush(New Point(Width, Height), New Point(Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(FormLinearGradientBrush, New Rectangle(Point.Empty, Size))
        ' A new brush is made on every paint, so it is released here each time.
        FormLinearGradientBrush.Dispose()
    End Sub
End Class
