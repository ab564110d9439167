Public Class frmPictureViewer

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	''' <summary>
	''' Opens a bitmap chosen by the user, shows it stretched in the picture box and refits the box
	''' to the window right away.
	''' </summary>
	Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        OpenFileDialog1.DefaultExt = c.ar(-1384843885)
        OpenFileDialog1.Filter = c.ar(-1384843875)
        OpenFileDialog1.RestoreDirectory = True

        If Me.OpenFileDialog1.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        If OpenFileDialog1.FileName <> String.Empty Then

            ' Dispose the old bitmap before replacing it; GDI+ keeps the source file locked while
            ' a Bitmap loaded from it is alive.
            If Not (img Is Nothing) Then
                img.Dispose()
            End If

            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            img = New Drawing.Bitmap(OpenFileDialog1.FileName)
            PictureBox1.Image = img
            ' Reuses the resize logic so a new image is fitted at the current window size without
            ' waiting for a resize.
            Me_Resize(sender, e)

        End If

    End Sub

	Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Module1.translateLanguage(Me, Nothing)
	End Sub

    Private Sub Me_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'PRINT A BACKGROUND
        Dim lgBrush As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), _
        Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(lgBrush, New Rectangle(New Drawing.Point(0, 0), Me.Size))
        lgBrush.Dispose()
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The box starts 40 pixels down, below the button row; these offsets keep it inside the
        ' form's outer size.
        PictureBox1.Width = Me.Width - 20
        PictureBox1.Height = Me.Height - 77
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        If Not (img Is Nothing) Then
            ' A wide image fills the box width and its height follows the aspect ratio, e.g.
            ' 720x240 in a 360x240 box gives 360x120.
            If ((img.Width >= PictureBox1.Width) AndAlso (img.Height <= PictureBox1.Height)) Then
                PictureBox1.ClientSize = New System.Drawing.Size(PictureBox1.Width, CInt(img.Height / img.Width * PictureBox1.Width))

            ElseIf ((img.Width >= PictureBox1.Width) AndAlso (img.Height > PictureBox1.Height)) Then
                ' Compares aspect ratios so the tighter side limits the fit, e.g. 720x720 in
                ' 360x240: 1 > 0.67, so the box becomes 240x240.
                If ((img.Height / img.Width) > (PictureBox1.Height / PictureBox1.Width)) Then
                    PictureBox1.ClientSize = New System.Drawing.Size(CInt(img.Width / img.Height * PictureBox1.Height), PictureBox1.Height)
                Else
                    PictureBox1.ClientSize = New System.Drawing.Size(PictureBox1.Width, CInt(img.Height / img.Width * PictureBox1.Width))
                End If

            Else
                ' In all other cases the height fills the box and the width follows the aspect
                ' ratio.
                PictureBox1.ClientSize = New System.Drawing.Size(CInt(img.Width / img.Height * PictureBox1.Height), PictureBox1.Height)
            End If

            PictureBox1.Image = img
            ' Centres the box horizontally; this must run after its width is final.
            PictureBox1.Left = CInt((Me.Width) / 2 - (PictureBox1.Width / 2))
        End If
    End Sub

    Private img As Drawing.Image = Nothing

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not (img Is Nothing) Then
            img.Dispose()
        End If

        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        img = New Drawing.Bitmap(c.ar(-1384844663))
        PictureBox1.ClientSize = New System.Drawing.Size(100, 100)
        PictureBox1.Image = img

        Dim testFileStream As New System.IO.FileStream("D:\tempPic.jpg", IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
        ' FileMode.Create truncates any existing file, so each save starts a new file.
        fs = New System.IO.FileStream("C:\test.jpg", System.IO.FileMode.Create)

        Try
            ' Each Save writes a full JPEG at the stream's current position, so the file holds
            ' image, text, image, text in that order.
            PictureBox1.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
            WriteToFile(c.ar(-1384844601))

            PictureBox1.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
            WriteToFile(c.ar(-1384844601))

        Catch ie As System.IO.IOException
            System.Windows.Forms.MessageBox.Show(c.ar(-1384844569) & ie.Message, Application.ProductName, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(c.ar(-1384844783) & ex.Message, Application.ProductName, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try

        ' Runs after the Try block, so this text is written even when one of the saves failed.
        WriteToFile(c.ar(-1384844601))
        fs.Dispose()
    End Sub

    ''' <summary>
    ''' Each character becomes one byte through Asc; a character whose code is outside 0 to 255
    ''' makes CByte throw an OverflowException. fs must already be open.
    ''' </summary>
    Private Sub WriteToFile(ByVal Message As String)

        For i As Integer = 0 To Message.Length - 1
            fs.WriteByte(CByte(Asc(Message.Substring(i, 1))))
        Next

    End Sub

    Private fs As System.IO.FileStream


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub
End Class
