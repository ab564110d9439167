Imports Xunit

Public Class AutoSizeLabelTests
    <Fact>
    Public Sub FontGrowsWithTheLabelAndShrinksBack()
        Using label As New MeldeTra.AutoSizeLabel()
            label.Text = "Grow"
            label.Size = New Size(60, 20)
            Dim small = label.Font.Size
            label.Size = New Size(240, 80)
            Assert.True(label.Font.Size > small)
            label.Size = New Size(60, 20)
            Assert.Equal(small, label.Font.Size)
        End Using
    End Sub
End Class
