''' <summary>
''' Runs a looping slideshow of twelve embedded slide images in a picture box. Load fills the image
''' array and shows the first slide. After that, a timer tick, an arrow key or a mouse click calls
''' flipImage. flipImage asks nextImage or previousImage for a wrapped index, both of which change
''' the shared currentImageIndex, and then restarts the timer. Escape closes the form.
''' </summary>
Public Class frmSelbeTec
    Dim pictureArray(imageCountTotal) As Bitmap
    ''' <summary>
    ''' Starts at -1 so the first nextImage call, made from Load, lands on slide 0.
    ''' </summary>
    Dim currentImageIndex As Integer = -1
    Const imageCountTotal As Integer = 12

    Private Sub frmSelbeTec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            flipImage(True)
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            flipImage(False)
        End If
    End Sub

    Private Sub frmSelbeTec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see arrow and Escape keys before the focused control does.
        Me.KeyPreview = True
        pictureArray(0) = My.Resources.Slide1
        pictureArray(1) = My.Resources.Slide2
        pictureArray(2) = My.Resources.Slide3
        pictureArray(3) = My.Resources.Slide4
        pictureArray(4) = My.Resources.Slide5
        pictureArray(5) = My.Resources.Slide6
        pictureArray(6) = My.Resources.Slide7
        pictureArray(7) = My.Resources.Slide8
        pictureArray(8) = My.Resources.Slide9
        pictureArray(9) = My.Resources.Slide10
        pictureArray(10) = My.Resources.Slide11
        pictureArray(11) = My.Resources.Slide12

        flipImage(True)
    End Sub

    Public Function nextImage() As Integer
        currentImageIndex += 1
        'keeps manifest values in range
        If currentImageIndex >= imageCountTotal Then
            currentImageIndex = 0
        End If

        Return currentImageIndex
    End Function

    Public Function previousImage() As Integer
        currentImageIndex -= 1
        'keeps manifest values in range
        If currentImageIndex < 0 Then
            currentImageIndex = imageCountTotal - 1
        End If

        If currentImageIndex < 0 Then
            currentImageIndex = 0
        End If
        Return currentImageIndex
    End Function
    Private Sub tmrFlipSlide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFlipSlide.Tick
        flipImage()
    End Sub

    ''' <summary>
    ''' flip image and reset timer
    ''' </summary>
    Sub flipImage(Optional ByVal foreward As Boolean = True)
        'change image
        If foreward = True Then
            PictureBox1.Image = pictureArray(nextImage)
        Else
            PictureBox1.Image = pictureArray(previousImage)
        End If

        'reset timer
        tmrFlipSlide.Enabled = False
        tmrFlipSlide.Enabled = True
    End Sub


    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            flipImage()
        Else
            flipImage(False)
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
