Imports System.Reflection
Imports Xunit

Public Class SelbeTecTests
    Private Shared Sub Raise(target As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub FlipsWrapAtBothEndsAndShowThatSlide()
        Using form As New SelbeTec.frmSelbeTec()
            form.Show()
            Dim slides = CType(GetType(SelbeTec.frmSelbeTec).GetField("pictureArray", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Bitmap())
            Dim picture = CType(form.Controls("PictureBox1"), PictureBox)
            Assert.Same(slides(0), picture.Image)
            Raise(form, "OnKeyDown", New KeyEventArgs(Keys.Left))
            Assert.Same(slides(18), picture.Image)
            Raise(form, "OnKeyDown", New KeyEventArgs(Keys.Right))
            Assert.Same(slides(0), picture.Image)
            Raise(picture, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Assert.Same(slides(1), picture.Image)
            Raise(picture, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            Assert.Same(slides(0), picture.Image)
        End Using
    End Sub

    <Fact>
    Public Sub EscapeCloses()
        Dim form As New SelbeTec.frmSelbeTec()
        form.Show()
        Raise(form, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.True(form.IsDisposed)
    End Sub
End Class
