' Lets the user pick three background pictures, shows them side by side, and writes them to or
' reads them from one settings file. Each load button opens a file dialog into one of three image
' fields, then reruns the resize handler. That handler lays out three equal columns and fits each
' box to its image's aspect ratio before showing the image. The save handlers stream tag text and
' JPEG data into the file in sequence. The skin loader walks the same file with ReadMore and
' decodes each picture from the stream's current position.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Text


Public Class frmPictureChooser
    Inherits System.Windows.Forms.Form

    Dim fstrPictureChooserSingle As FileStream
    ''' <summary>
    ''' Opened and closed by the save handler; WriteMore writes through it, so it must be open
    ''' before WriteMore is called.
    ''' </summary>
    Dim fstrPictureChooserAll As FileStream
    ''' <summary>
    ''' Images picked for the three boxes; each new load disposes the previous one.
    ''' </summary>
    Private img1 As Image, img2 As Image, img3 As Image

    ''' <summary>
    ''' Writes one byte per character, taken from Asc, with no length prefix or terminator, so
    ''' readers must find boundaries by content such as line feeds.
    ''' </summary>
    Private Sub WriteMore(ByVal x As String)
        Dim xlen As Integer = x.Length()
        For i As Integer = 0 To xlen - 1
            fstrPictureChooserAll.WriteByte(CByte(Asc(x.Substring(i, 1))))
        Next i
    End Sub

    Private Sub btnSaveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' FileMode.Create truncates any existing file. Every PictureBox must already hold an
        ' image, or Save throws before the end marker is written; Finally still closes the file.
        fstrPictureChooserAll = New FileStream("data\settings\brushes", FileMode.Create)
        Try
        WriteMore("BackgroundBitmap1")
        WriteMore(vbCrLf)
        WriteMore("<null>")
        WriteMore("<null>")
        WriteMore("PNG")
        PictureBox1.Image.Save(fstrPictureChooserAll, System.Drawing.Imaging.ImageFormat.Jpeg)
        WriteMore(vbCrLf)
        WriteMore("BackgroundBitmap2")
        PictureBox2.Image.Save(fstrPictureChooserAll, System.Drawing.Imaging.ImageFormat.Jpeg)
        WriteMore(vbCrLf)
        WriteMore("BackgroundBitmap3")
        PictureBox3.Image.Save(fstrPictureChooserAll, System.Drawing.Imaging.ImageFormat.Jpeg)
        WriteMore("<!end!>")
        Finally
            fstrPictureChooserAll.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the three load buttons. The image field is passed ByRef, so assigning img replaces
    ''' img1, img2 or img3 directly.
    ''' </summary>
    Private Sub btnLoad_Click(ByRef img As System.Drawing.Image, ByVal sender As Object, ByVal e As System.EventArgs)
        OpenFileDialog1.DefaultExt = "jpg"
        OpenFileDialog1.Filter = "JPEG files(*.jpg,*.png)|*.jpg;*.png|All files (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            If OpenFileDialog1.FileName <> String.Empty Then
                ' The box keeps showing the disposed image until the resize call below assigns the
                ' new one.
                ' A Bitmap made from a file keeps that file locked while it exists.
                Dim newImg As Image = New Bitmap(OpenFileDialog1.FileName)
                ' The old image is disposed only after the new file has loaded. A failed load
                ' therefore leaves the current picture untouched.
                If img IsNot Nothing Then img.Dispose()
                img = newImg
                ' Rerunning the resize handler moves the new image into its box, with the box
                ' sized to fit it.
                frmPictureChooser_Resize(sender, e)

            End If

        End If


    End Sub

    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        btnLoad_Click(img1, sender, e)
    End Sub

    Private Sub frmPictureChooser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Module1.translateLanguage(Me, Nothing)
    End Sub

    Private Sub frmPictureChooser_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim gradient As New LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(gradient, New Rectangle(Point.Empty, Me.Size))
        gradient.Dispose()
    End Sub

    Private Sub frmPictureChooser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Each box gets a third of the form width less a 20-pixel gap. For example, a 620-pixel
        ' form gives 620/3 - 20 = 186.67, which rounds to 187 when stored as an Integer.
        Me.PictureBox1.Width = Me.Width / 3 - 20
        Me.PictureBox1.Height = Me.Height - 77

        resizePictureBox(PictureBox1, img1)


        Me.PictureBox2.Width = Me.Width / 3 - 20
        Me.PictureBox2.Height = Me.Height - 77
        Me.PictureBox2.Left = Me.PictureBox1.Width + 20
        resizePictureBox(PictureBox2, img2)

        Me.PictureBox3.Width = Me.Width / 3 - 20
        Me.PictureBox3.Height = Me.Height - 77
        ' The third box starts after both boxes plus two 20-pixel gaps: with 187-pixel boxes, box
        ' 2 starts at 207 and box 3 at 414.
        Me.PictureBox3.Left = Me.PictureBox2.Width + Me.PictureBox1.Width + 40
        resizePictureBox(PictureBox3, img3)

    End Sub

    ''' <summary>
    ''' Does nothing when image is Nothing. In every branch the result is the same rule: if the
    ''' image is relatively taller than the box, keep the box height and scale the width; otherwise
    ''' keep the width and scale the height. StretchImage then fills that size without distortion.
    ''' </summary>
    Sub resizePictureBox(ByRef pic As PictureBox, ByRef image As Image)

        pic.SizeMode = PictureBoxSizeMode.StretchImage
        If image IsNot Nothing Then
            If image.Width >= pic.Width Then

                If image.Height > pic.Height Then
                    ' Example: an 800x600 image in a 200x300 box gives 0.75 > 1.5, which is false,
                    ' so the size becomes 200 by 600/800*200 = 150.
                    If image.Height / image.Width > pic.Height / pic.Width Then
                        pic.ClientSize = New Size(image.Width / image.Height * pic.Height, pic.Height)
                    Else
                        pic.ClientSize = New Size(pic.Width, image.Height / image.Width * pic.Width)
                    End If
                Else
                    pic.ClientSize = New Size(pic.Width, image.Height / image.Width * pic.Width)
                End If


            Else
                If image.Height / image.Width > pic.Height / pic.Width Then
                    pic.ClientSize = New Size(image.Width / image.Height * pic.Height, pic.Height)
                Else
                    pic.ClientSize = New Size(pic.Width, image.Height / image.Width * pic.Width)
                End If

            End If
            pic.Image = image
        End If


    End Sub

    Private Sub btnSaveSingle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAll.Click

        Dim saveString As String = "BackgroundBitmap1"

        Dim fs As FileStream = New FileStream("data\settings\brushes", FileMode.Create, FileAccess.Write)


        Encoding.ASCII.GetBytes(saveString)
        ' The file ends up holding PictureBox1's JPEG followed directly by PictureBox2's, with no
        ' text between them.
        PictureBox1.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
        PictureBox2.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
        fs.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim saveString As String = "BackgroundBitmap1"
        Dim dataByte() As Byte

        Dim fs As FileStream = New FileStream("data\settings\brushes", FileMode.Create, FileAccess.Write)

        ' Writes the ASCII tag, then the JPEG, twice over, both times for PictureBox1.
        dataByte = Encoding.ASCII.GetBytes(saveString)
        fs.Write(dataByte, 0, dataByte.Length)
        PictureBox1.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
        fs.Write(dataByte, 0, dataByte.Length)
        PictureBox1.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
        fs.Close()

    End Sub



    Private Sub btnLoad2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        btnLoad_Click(img2, sender, e)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim fs As FileStream
        ' Writes a fixed ASCII text, then reopens the file for reading and closes it without
        ' reading.
        fs = New FileStream("data\settings\new.xml", FileMode.Create, FileAccess.Write)
        Dim x As Byte()
        x = Encoding.ASCII.GetBytes("xmlstring")
        fs.Write(x, 0, x.Length)
        fs.Close()
        fs = New FileStream("data\settings\new.xml", FileMode.Open, FileAccess.Read)
        fs.Close()

    End Sub



    ''' <summary>
    ''' InStr is 1-based, so Mid starts just past the match, and Val reads the leading number. For
    ''' "size=42px" and "size=", pos is 1, Mid starts at 6 and gives "42px", and Val returns 42. If
    ''' there is no match, pos is 0 and the parse starts at position Len(lookingFor).
    ''' </summary>
    Function findNumber(ByVal theString As String, ByVal lookingFor As String) As Integer

        Dim pos As Integer = InStr(theString, lookingFor)
        findNumber = Val(Mid(theString, Len(lookingFor) + pos))

    End Function

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadAll.Click
        Dim fs As FileStream
        fs = New FileStream("data\settings\brushes", FileMode.Open, FileAccess.Read)

        ' Both decodes read from the same stream object, starting from its position at the time of
        ' each call.
        PictureBox1.Image = Image.FromStream(fs)
        PictureBox2.Image = Image.FromStream(fs)
        fs.Close()

    End Sub

    Private Sub btnLoad3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        btnLoad_Click(img3, sender, e)
    End Sub

    ''' <summary>
    ''' Reads bytes until a line feed has been read or the stream ends. The line feed and any
    ''' preceding carriage return stay in the result: bytes "AB", CR, LF return all four characters.
    ''' tempchar starts at 0, so the first byte is always read when any remain.
    ''' </summary>
    Private Function ReadMore(ByRef fstr As FileStream) As String
        Dim tempstring As String = String.Empty
        Dim tempchar As Byte
        Do While Not (tempchar = 10) And fstr.Position < fstr.Length
            tempchar = CByte(fstr.ReadByte())
            tempstring &= Chr(tempchar)
        Loop
        Return tempstring
    End Function

    Private Sub btnLoadSkin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadSkin.Click
        Dim int As Integer
        fstrPictureChooserSingle = New FileStream("data\settings\brushes", FileMode.Open)
        Try

        ' Each ReadMore call consumes text up to and including the next line feed. The calls
        ' advance the stream past the tag text so that the next FromStream starts at the image
        ' data.
        int = ReadMore(fstrPictureChooserSingle)
        int = ReadMore(fstrPictureChooserSingle)
        int = ReadMore(fstrPictureChooserSingle)
        int = ReadMore(fstrPictureChooserSingle)
        int = ReadMore(fstrPictureChooserSingle)

        PictureBox1.Image = Image.FromStream(fstrPictureChooserSingle)

        int = ReadMore(fstrPictureChooserSingle)
        int = ReadMore(fstrPictureChooserSingle)

        PictureBox2.Image = Image.FromStream(fstrPictureChooserSingle)

        int = ReadMore(fstrPictureChooserSingle)
        int = ReadMore(fstrPictureChooserSingle)

        PictureBox3.Image = Image.FromStream(fstrPictureChooserSingle)

        int = ReadMore(fstrPictureChooserSingle)

        Finally
            ' Closing in Finally releases the file even when a read or decode throws.
            fstrPictureChooserSingle.Close()
        End Try
    End Sub

End Class
