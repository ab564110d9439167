Imports Xunit

Public Class WrappingRadioButtonTests
    <Fact>
    Public Sub CheckingOneUnchecksItsSiblings()
        Using panel As New Panel()
            Dim a As New WrappingRadioButton(), b As New WrappingRadioButton()
            panel.Controls.AddRange({a, b})
            a.Checked = True
            b.Checked = True
            Assert.True(b.Checked)
            Assert.False(a.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub CaptionWrapsToTheWidth()
        Using radio As New WrappingRadioButton()
            radio.Width = 80
            radio.Text = "one"
            Dim oneLine = radio.Height
            radio.Text = "a caption long enough to wrap onto several lines"
            Assert.True(radio.Height >= 3 * oneLine)
            Assert.Equal(80, radio.Width)
        End Using
    End Sub
End Class
