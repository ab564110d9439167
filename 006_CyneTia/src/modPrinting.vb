''' <summary>
''' Lays out text rows on printed pages and opens the print dialog that starts a job. A PrintPage
''' handler calls readyPrint once per row; readyPrint passes the row to readyPrintContd, which
''' places it full width, in the left or right half, or as two side-by-side columns. readyPrintContd
''' uses MeasureStringLines to count wrapped lines. The module-level printLineCount holds the
''' vertical position on the current page. printDialog resets it to zero before each job, and
''' readyPrintContd resets it to zero when a row does not fit.
''' </summary>
Module modPrinting
    Public position As Long = 0
    ''' <summary>
    ''' Counts the text lines already used on the current page, so it sets the top of the next row.
    ''' </summary>
    Public printLineCount As Long = 0
    ''' <summary>
    ''' Returns the dialog result so the caller can tell whether the user cancelled; passing as_ as
    ''' False keeps the chosen settings without printing.
    ''' </summary>
    Public Function printDialog(ByRef e As System.Drawing.Printing.PrintDocument, Optional ByVal as_ As Boolean = True) As System.Windows.Forms.DialogResult
        position = 0
        printLineCount = 0
        Dim printDialog_ As New PrintDialog
        With printDialog_

            .AllowSomePages = True
            .AllowCurrentPage = True
            .AllowPrintToFile = True
        End With

        ' Attaching the document lets the dialog write the user's choices into its printer
        ' settings.
        printDialog_.Document = e

        Dim returnValue As System.Windows.Forms.DialogResult = printDialog_.ShowDialog

        If returnValue = Windows.Forms.DialogResult.OK Then
            If as_ Then
                ' The document carries the printer settings chosen in the dialog, copies included.
                e.Print()
            End If
        End If
        Return returnValue
    End Function

    Public Sub readyPrint(ByVal e As Object, ByRef ev As System.Drawing.Printing.PrintPageEventArgs, ByRef pagecount As Integer, _
                          ByVal maxPage As Integer, ByVal lines As Integer, ByVal font_ As Font, ByVal line As String, Optional ByVal line2 As String = "")
        ' Once a row has overflowed and set HasMorePages, later calls in the same page event do
        ' nothing. pagecount is then not increased, so the same row is tried again on the next
        ' page.
        If ev.HasMorePages = False And pagecount <= maxPage Then
            readyPrintContd(e, ev, lines, font_, line, line2)
            ' A lines value other than 0 to 3 draws nothing and leaves HasMorePages False, so
            ' pagecount still advances past that row.
            If ev.HasMorePages = False Then pagecount += 1
        End If
    End Sub
    ''' <summary>
    ''' The layout width assumes equal left and right margins, because it is the page width minus
    ''' twice the left margin.
    ''' </summary>
    Private Sub readyPrintContd(ByVal e As Object, ByRef ev As System.Drawing.Printing.PrintPageEventArgs, ByVal lines As Integer, ByVal font_type As Font, ByVal line1 As String, ByVal line2 As String)
        Dim textLines As Double
        Dim textLines2 As Double
        Dim myRectangle As RectangleF
        Dim myRectangle2 As RectangleF
        Dim long_ As Boolean = False
        Dim cLinesPrinted As Integer = 0
        Dim PrintSingleLine As String = ""
        Dim PrintSingleLine2 As String = ""
        Dim yPos As Single = 0
        Dim xPos As Single = 0
        'ev.PageBounds = resolution on the page
        'ev.MarginBounds = resolution on the page after margins are considered


        Dim linesPerPage As Single = (ev.MarginBounds.Height) / font_type.GetHeight(ev.Graphics)

        yPos = ev.MarginBounds.Top
        xPos = ev.MarginBounds.Left

        PrintSingleLine = line1


        ' With a top margin of 100, a font height of 18 and 10 lines used, the row starts at 100 +
        ' 180 = 280.
        Dim lineTop As Single = yPos + (printLineCount * font_type.GetHeight(ev.Graphics))

        If lines = 0 Then
            ' On an 850-wide page with a left margin of 100, the text box is 650 wide.
            myRectangle = New RectangleF(xPos, lineTop, ev.PageBounds.Width - (xPos * 2), ev.PageBounds.Height - (yPos * 2))
            textLines = MeasureStringLines(ev, PrintSingleLine, font_type, New StringFormat, ev.PageBounds.Width - (xPos * 2), ev.PageBounds.Height - (yPos * 2))
            ' Rows never split: the whole wrapped row must fit in the lines left on the page.
            If printLineCount + textLines <= linesPerPage Then
                ev.Graphics.DrawString(line1, font_type, Brushes.Black, myRectangle, New StringFormat)
                printLineCount += textLines
            Else
                ' The unprinted row is left for the next page, and that page starts again at its
                ' top margin.
                ev.HasMorePages = True
                printLineCount = 0
            End If
        ElseIf lines = 1 Then

            myRectangle = New RectangleF(xPos, lineTop, (ev.PageBounds.Width - xPos * 2) / 2, ev.PageBounds.Height - (yPos * 2))

            textLines = MeasureStringLines(ev, PrintSingleLine, font_type, New StringFormat, (ev.PageBounds.Width - xPos * 2) / 2, ev.PageBounds.Height - (yPos * 2))

            If printLineCount + textLines <= linesPerPage Then
                ev.Graphics.DrawString(line1, font_type, Brushes.Black, myRectangle, New StringFormat)
                printLineCount += textLines
            Else
                ev.HasMorePages = True
                printLineCount = 0
            End If
        ElseIf lines = 2 Then
            ' The right column starts at the middle of the margin box; with a 650 margin width and
            ' a 100 left margin, that is x = 425.
            myRectangle = New RectangleF(ev.MarginBounds.Width / 2 + ev.MarginBounds.Left, lineTop, (ev.PageBounds.Width - xPos * 2) / 2, ev.PageBounds.Height - (yPos * 2))
            textLines = MeasureStringLines(ev, PrintSingleLine, font_type, New StringFormat, ev.MarginBounds.Width / 2, ev.PageBounds.Height - (yPos * 2))
            If printLineCount + textLines <= linesPerPage Then
                ev.Graphics.DrawString(line1, font_type, Brushes.Black, myRectangle, New StringFormat)
                printLineCount += textLines
            Else
                ev.HasMorePages = True
                printLineCount = 0
            End If
        ElseIf lines = 3 Then

            myRectangle = New RectangleF(xPos, lineTop, (ev.PageBounds.Width - xPos * 2) / 2, ev.PageBounds.Height - (yPos * 2))
            textLines = MeasureStringLines(ev, PrintSingleLine, font_type, New StringFormat, (ev.PageBounds.Width - xPos * 2) / 2, ev.PageBounds.Height - (yPos * 2))

            myRectangle2 = New RectangleF(ev.MarginBounds.Width / 2 + ev.MarginBounds.Left, lineTop, (ev.PageBounds.Width - xPos * 2) / 2, ev.PageBounds.Height - (yPos * 2))
            textLines2 = MeasureStringLines(ev, line2, font_type, New StringFormat, ev.MarginBounds.Width / 2, ev.PageBounds.Height - (yPos * 2))

            ' Both cells must fit, so a paired row moves to the next page together.
            If printLineCount + textLines <= linesPerPage And printLineCount + textLines2 <= linesPerPage Then
                ev.Graphics.DrawString(line1, font_type, Brushes.Black, myRectangle, New StringFormat)
                ev.Graphics.DrawString(line2, font_type, Brushes.Black, myRectangle2, New StringFormat)
                ' The taller of the two cells sets how far the next row moves down.
                If textLines > textLines2 Then
                    printLineCount += textLines
                Else
                    printLineCount += textLines2
                End If
            Else
                ev.HasMorePages = True
                printLineCount = 0
            End If
        End If
    End Sub
    Function MeasureStringLines _
        (ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal myString As _
        [String], ByVal myFont As Font, ByVal format As StringFormat, _
        ByVal width As Integer, ByVal height As Integer) As Double
        ' The Single widths passed in are rounded to whole units here, because width and height
        ' are Integer parameters.
        Dim layoutSize As SizeF = New SizeF(width, height)
        Dim charactersFitted As Integer
        Dim linesFilled As Integer
        Dim mySizeF As SizeF = New SizeF()

        mySizeF = e.Graphics.MeasureString _
                (myString, myFont, layoutSize, format, charactersFitted, linesFilled)

        ' The result is the number of wrapped lines that MeasureString reports within the layout
        ' box, not a height in page units.
        MeasureStringLines = linesFilled
    End Function
End Module
