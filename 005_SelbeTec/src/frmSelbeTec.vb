''' <summary>
''' A slideshow form that shows nineteen slide bitmaps in a picture box. It advances on each timer
''' tick, on a left click, or on the Right or Down key, and goes back on any other mouse button or
''' on the Left or Up key. Every change goes through flipImage. It picks the slide through nextImage
''' or previousImage, which both wrap the shared currentImageIndex, then restarts the timer. Load
''' must fill the array before the first flip.
''' </summary>
Public Class frmSelbeTec

    ''' <summary>
    ''' Only slots 0 to 18 are filled and shown, because both index helpers wrap at imageCountTotal.
    ''' </summary>
    Private pictureArray(19) As Bitmap
    ''' <summary>
    ''' Starting at -1 makes the first nextImage call return 0.
    ''' </summary>
    Private currentImageIndex As Integer = -1
    Private Const imageCountTotal As Integer = 19

    Private Sub frmSelbeTec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down) Then
            flipImage(True)
        ElseIf (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up) Then
            flipImage(False)
        End If
    End Sub

    Private Sub frmSelbeTec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown handler see Escape and the arrow keys even when a child control
        ' has focus.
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
        pictureArray(12) = My.Resources.Slide13
        pictureArray(13) = My.Resources.Slide14
        pictureArray(14) = My.Resources.Slide15
        pictureArray(15) = My.Resources.Slide16
        pictureArray(16) = My.Resources.Slide17
        pictureArray(17) = My.Resources.Slide18
        pictureArray(18) = My.Resources.Slide19
        ' The first flip moves the index from -1 to 0, shows Slide1 and starts the timer.
        flipImage()
    End Sub

    Public Function nextImage() As Integer
        currentImageIndex += 1
        ' For example, from 18 the index becomes 19, which is not below 19, so it wraps to 0.
        If (currentImageIndex >= imageCountTotal) Then
            currentImageIndex = 0
        End If
        Return currentImageIndex
    End Function

    Public Function previousImage() As Integer
        currentImageIndex -= 1
        If (currentImageIndex < 0) Then
            ' From 0 the index steps to -1 and wraps to 18, the last slide.
            currentImageIndex = imageCountTotal - 1
        End If
        ' Only matters if imageCountTotal is zero or less, so the index is never negative.
        If (currentImageIndex < 0) Then
            currentImageIndex = 0
        End If
        Return currentImageIndex
    End Function

    Private Sub tmrFlipSlide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFlipSlide.Tick
        flipImage()
    End Sub

    Public Sub flipImage(Optional ByVal foreward As Boolean = True)
        If (foreward) Then
            PictureBox1.Image = pictureArray(nextImage())
        Else
            PictureBox1.Image = pictureArray(previousImage())
        End If
        ' Turning the timer off and on again restarts its interval, so a manual flip gets a full
        ' interval before the next automatic one.
        tmrFlipSlide.Enabled = False
        tmrFlipSlide.Enabled = True
    End Sub

    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        ' Right, middle and any other non-left button step backwards.
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            flipImage(True)
        Else
            flipImage(False)
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

End Class
