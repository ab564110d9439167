Imports System.Drawing.Drawing2D

''' <summary>
''' The images the ribbon controls draw themselves from. Edge pieces carry their border on the left
''' and are mirrored by the callers for the right side; centre pieces are stretched between them.
''' </summary>
Friend Module RibbonImages

    'jcRibbonButton: 32 x 32 icon, 3-pixel edges, 66 pixels high (icon at y 5, caption at the bottom)
    Private Const buttonHeight As Integer = 66

    'jcRibbonGroupBox: 5-pixel edges, 85 pixels high like the box
    Friend Const groupBoxHeight As Integer = 85

#Region "jcRibbonButton"

    Friend Function createButtonImage() As Image

        Dim icon As New Bitmap(32, 32)

        Using graph As Graphics = Graphics.FromImage(icon), _
              fill As New LinearGradientBrush(New Rectangle(4, 4, 24, 24), Color.White, Color.FromArgb(141, 178, 227), LinearGradientMode.ForwardDiagonal), _
              border As New Pen(Color.FromArgb(62, 104, 184))

            graph.FillRectangle(fill, 4, 4, 24, 24)
            graph.DrawRectangle(border, 4, 4, 23, 23)

        End Using

        Return icon

    End Function

    Friend Function CreateButtonLeft() As Image
        Return DrawStrip(3, buttonHeight, Color.FromArgb(255, 247, 215), Color.FromArgb(255, 216, 120), Color.FromArgb(219, 206, 153), True)
    End Function

    Friend Function CreateButtonCenter() As Image
        Return DrawStrip(10, buttonHeight, Color.FromArgb(255, 247, 215), Color.FromArgb(255, 216, 120), Color.FromArgb(219, 206, 153), False)
    End Function

    Friend Function CreateLeftButtonDown() As Image
        Return DrawStrip(3, buttonHeight, Color.FromArgb(248, 181, 106), Color.FromArgb(251, 140, 60), Color.FromArgb(142, 129, 101), True)
    End Function

    Friend Function CreateButtonCenterDown() As Image
        Return DrawStrip(10, buttonHeight, Color.FromArgb(248, 181, 106), Color.FromArgb(251, 140, 60), Color.FromArgb(142, 129, 101), False)
    End Function

#End Region

#Region "jcRibbonGroupBox"

    Friend Function CreateGroupBoxLeftStrip() As Image
        Return DrawStrip(5, groupBoxHeight, Color.FromArgb(222, 232, 245), Color.FromArgb(199, 216, 237), Color.FromArgb(158, 190, 218), True)
    End Function

    Friend Function CreateGroupBoxStrip() As Image
        Return DrawStrip(10, groupBoxHeight, Color.FromArgb(222, 232, 245), Color.FromArgb(199, 216, 237), Color.FromArgb(158, 190, 218), False)
    End Function

    Friend Function CreateGroupBoxLeftStripOver() As Image
        Return DrawStrip(5, groupBoxHeight, Color.FromArgb(240, 245, 252), Color.FromArgb(218, 231, 247), Color.FromArgb(158, 190, 218), True)
    End Function

    Friend Function CreateGroupBoxStripOver() As Image
        Return DrawStrip(10, groupBoxHeight, Color.FromArgb(240, 245, 252), Color.FromArgb(218, 231, 247), Color.FromArgb(158, 190, 218), False)
    End Function

#End Region

#Region "jcTabControl"

    ''' <summary>
    ''' The tab button of the page in pb.Tag: its text in the page's font and colour, 10 pixels of
    ''' padding on each side. The selected tab is drawn as a raised, framed tab.
    ''' </summary>
    Friend Function changeTabImage(ByVal height As Integer, ByVal pb As PictureBox, ByVal selected As Boolean) As Image

        Dim page As jcTabPage = CType(pb.Tag, jcTabPage)
        Dim tabImage As Bitmap
        Dim textSize As SizeF

        Using blank As New Bitmap(1, 1), measure As Graphics = Graphics.FromImage(blank)
            textSize = measure.MeasureString(page.Text, page.Font)
        End Using

        tabImage = New Bitmap(CInt(textSize.Width) + 20, height)

        Using graph As Graphics = Graphics.FromImage(tabImage), textBrush As New SolidBrush(page.ForeColor)

            If selected Then

                Using fill As New LinearGradientBrush(New Rectangle(0, 0, tabImage.Width, height), Color.White, Color.FromArgb(222, 232, 245), LinearGradientMode.Vertical), _
                      border As New Pen(Color.FromArgb(141, 178, 227))

                    graph.FillRectangle(fill, 0, 0, tabImage.Width, height)
                    graph.DrawLines(border, {New Point(0, height), New Point(0, 0), New Point(tabImage.Width - 1, 0), New Point(tabImage.Width - 1, height)})

                End Using

            End If

            graph.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            graph.DrawString(page.Text, page.Font, textBrush, 10, (height - textSize.Height) / 2)

        End Using

        Return tabImage

    End Function

#End Region

    'a vertical gradient piece with a frame on top and bottom and, for edge pieces, on the left
    Private Function DrawStrip(ByVal width As Integer, ByVal height As Integer, ByVal top As Color, ByVal bottom As Color, ByVal frame As Color, ByVal edge As Boolean) As Image

        Dim strip As New Bitmap(width, height)

        Using graph As Graphics = Graphics.FromImage(strip), _
              fill As New LinearGradientBrush(New Rectangle(0, 0, width, height), top, bottom, LinearGradientMode.Vertical), _
              border As New Pen(frame)

            graph.FillRectangle(fill, 0, 0, width, height)
            graph.DrawLine(border, If(edge, 1, 0), 0, width - 1, 0)
            graph.DrawLine(border, If(edge, 1, 0), height - 1, width - 1, height - 1)

            If edge Then
                graph.DrawLine(border, 0, 1, 0, height - 2)
            End If

        End Using

        ' A copy of the pixels is handed back: Mono's GDI+ does not mirror (RotateFlip) a bitmap
        ' that has been drawn on, and the callers mirror the edge pieces.
        Return strip.Clone(New Rectangle(0, 0, width, height), Imaging.PixelFormat.Format32bppArgb)

    End Function

End Module
