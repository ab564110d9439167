' Draws the printable quiz sheets (matching, multiple choice, fill in the blank) and their answer
' key for the loaded card list, page by page through PrintDocument PrintPage events. Each menu
' handler resets the shared cursor printQestionIndex to 1, picks a new globalTestVer, fills
' qIndexSheet (and aIndexSheet for matching) through schuffleDeck, then hands the document to a
' preview and to printDialog. Each PrintPage call draws the header only when the cursor is at 1,
' lays out items from the cursor onward, and on overflow sets HasMorePages and returns with the
' cursor left at the first unprinted item. After the last page the cursor goes back to 1, so a
' later rendering of the same document starts again at the header.
Imports System.Drawing.Printing
Imports CyneTia.JC

Partial Friend Class frmStudy
    Inherits System.Windows.Forms.Form

#Region "print flash card"
    ''' <summary>
    ''' Shared 1-based cursor into the shuffled order that every PrintPage handler reads and
    ''' advances; it carries the resume point from one page to the next.
    ''' </summary>
    Dim printQestionIndex As Integer
    ''' <summary>
    ''' Matching sheets print in two phases: False while the lettered answer list prints, True once
    ''' it is done and the numbered questions print.
    ''' </summary>
    Dim pageSwitchQuestion As Boolean
#End Region
#Region "print fill in the blank"
    ''' <summary>
    ''' Card order for a job, read from slot 1 to questionCount; index 0 is not read by these
    ''' handlers. The answer key also reads it, so key number n matches question n.
    ''' </summary>
    Dim qIndexSheet() As Integer
    ''' <summary>
    ''' Second, independent order used for the lettered answer list of a matching sheet, so letters
    ''' do not follow the question numbers.
    ''' </summary>
    Dim aIndexSheet() As Integer
#End Region

#Region "Print"

    ''' <summary>
    ''' Resumes where the last page stopped: if the answer phase is not finished it carries on with
    ''' it, and otherwise it goes straight to the question loop.
    ''' </summary>
    Private Sub prtMatching_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles prtMatching.PrintPage
        ' Arrays are reference types, so qIndex is the same array as qIndexSheet, not a copy.
        Dim qIndex() As Integer = qIndexSheet ''For printed list index
        Dim printFontBold As New Font(printFont, FontStyle.Bold)
        Dim g As Graphics = ev.Graphics
        Dim pos As New Point(ev.MarginBounds.Left, ev.MarginBounds.Top)

        Dim splitLines As CyneTia.JC.Printing.lineSplitResult
        Dim indexArr(4) As Integer

        ''//mixed up once for the whole job by mnuMatching_Click (qIndexSheet for the questions, aIndexSheet for the answers)

        ' The header only prints when the index is 1 on the answer column, which is the first page
        ' of a job. The menu handlers set it to 1 before printing.
        If printQestionIndex = 1 And Not pageSwitchQuestion Then
            ' Each of the six header lines is split to the margin width, drawn, and then pos.Y
            ' moves down by the split height plus a gap, e.g. a 36-unit tall block at Y 100 puts
            ' the next line at 156.
            splitLines = printMultiline(ev, c.ar(-1384906077), printFontBold, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384906047), printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384906239), printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384906211), printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384905198) & globalTestVer, printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 30
            splitLines = printMultiline(ev, c.ar(-1384906184), printFontBold, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 30
        End If

        ' Measured width of one label, used as the indent that lines the item text up in a column
        ' after the labels.
        Dim textSize As SizeF = TextRenderer.MeasureText(c.ar(-1384905760), printFont)
        Dim answerLines As CyneTia.JC.Printing.lineSplitResult

        If Not pageSwitchQuestion Then
            g.DrawString(c.ar(-1384905747), printFont, Brushes.Black, pos)
            pos.Y += textSize.Height * 2

            For printQestionIndex = printQestionIndex To questionCount
                ' The answer is split to the margin width minus the label indent, so wrapped lines
                ' fit beside the letter label.
                answerLines = printMultiline(ev, dirtyString(list(aIndexSheet(printQestionIndex)).answer, False), printFont, pos, ev.MarginBounds.Width - textSize.Width, 0)
                If Not answerLines.NewPageRequired And Not answerLines.RequiresMultiplePages Then
                    g.DrawString(convertToLetterString(printQestionIndex) & c.ar(-1384859718), printFont, Brushes.Black, pos)
                    g.DrawString(answerLines.text, printFont, Brushes.Black, New Point(pos.X + textSize.Width, pos.Y))
                    pos.Y += answerLines.splitTextHeight + textSize.Height / 4
                Else
                    ' The loop exits with printQestionIndex still on the answer that did not fit,
                    ' so the next page starts with it.
                    ev.HasMorePages = True
                    Exit Sub
                End If
            Next

            ' Set only after every answer fits, so a page break inside the answer list never skips
            ' into the questions.
            pageSwitchQuestion = True
            pos.Y += textSize.Height * 2
            printQestionIndex = 1
        End If

        Dim questionLines As CyneTia.JC.Printing.lineSplitResult

        For printQestionIndex = printQestionIndex To questionCount
            ' Questions leave room for the label plus a 50-unit blank, into which the reader
            ' writes the matching letter.
            questionLines = printMultiline(ev, dirtyString(list(qIndex(printQestionIndex)).questionText, False), printFont, pos, ev.MarginBounds.Width - (textSize.Width + 50), 0)
            If Not questionLines.NewPageRequired And Not questionLines.RequiresMultiplePages Then
                g.DrawString(printQestionIndex & c.ar(-1384859718), printFont, Brushes.Black, pos)
                ' The blank is a 50-unit line one label height below the item top, drawn between
                ' the number and the question text.
                g.DrawLine(Pens.Black, New Point(pos.X + textSize.Width, pos.Y + textSize.Height), New Point(pos.X + textSize.Width + 50, pos.Y + textSize.Height))
                g.DrawString(questionLines.text, printFont, Brushes.Black, New Point(pos.X + textSize.Width + 50, pos.Y))
                pos.Y += questionLines.splitTextHeight + textSize.Height
            Else
                ev.HasMorePages = True
                Exit Sub
            End If
        Next

        ' Back to 1 and the answer column so the next job starts again with the header.
        printQestionIndex = 1
        pageSwitchQuestion = False

    End Sub

    ''// feed it deck length and get back if duplicates are present...
    Public Function containsDuplicates(ByVal sa As Integer()) As Boolean

        ' Stays True once any pair matches; the loops do not stop early.
        Dim doubled As Boolean = False
        Dim firstPass As Long
        Dim secondPass As Long

        ' Compares every ordered pair of positions 1 to questionCount, skipping a position
        ' compared with itself, so sa must have at least questionCount + 1 slots. Example:
        ' sa(1..3) = 2, 5, 2 gives a match at positions 1 and 3 and returns True.
        For firstPass = 1 To questionCount
            For secondPass = 1 To questionCount
                If sa(firstPass) = sa(secondPass) And firstPass <> secondPass Then
                    doubled = True
                End If

            Next
        Next

        Return doubled

    End Function

    Private Sub prtMultipleChoice_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtMultipleChoice.PrintPage
        Dim qIndex(3000) As Integer
        Dim printFontBold As New Font(printFont, FontStyle.Bold)
        Dim g As Graphics = e.Graphics
        Dim pos As New Point(e.MarginBounds.Left, e.MarginBounds.Top)
        Dim splitLines As CyneTia.JC.Printing.lineSplitResult
        Dim indexArr(4) As Integer
        ' Counts questions drawn on this page; 0 means nothing has fit yet.
        Dim offsetIndex As Integer = 0

        ' The order and the version are chosen once for the whole job by mnuMultipleChoice_Click.
        qIndex = qIndexSheet

        If printQestionIndex = 1 Then
            splitLines = printMultiline(e, c.ar(-1384906077), printFontBold, pos, e.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(e, c.ar(-1384906047), printFont, pos, e.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(e, c.ar(-1384906239), printFont, pos, e.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(e, c.ar(-1384906211), printFont, pos, e.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(e, c.ar(-1384905198) & globalTestVer, printFont, pos, e.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 30
            splitLines = printMultiline(e, c.ar(-1384905734), printFontBold, pos, e.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 30

        End If

        For printQestionIndex = printQestionIndex To questionCount
            Dim questionBlock As String = String.Empty
            Dim optionText As String

            ' The label is the question number followed by the question text passed through
            ' convertToQuestion.
            Dim questionString As String = printQestionIndex & c.ar(-1384904823) & convertToQuestion(dirtyString(list(qIndex(printQestionIndex)).questionText, False))
            Dim result As CyneTia.JC.Printing.lineSplitResult = printMultiline(e, questionString, printFont, New Point(e.MarginBounds.Left, pos.Y), e.MarginBounds.Width, 0)

            questionBlock = result.text & c.ar(-1384904742)
            Dim ix As Integer
            Dim distractors() As String = findDistractors(qIndex(printQestionIndex))
            Dim searchCount As Integer = 0
            Dim optionLines As CyneTia.JC.Printing.lineSplitResult
            ' Random.Next excludes its upper bound, so the answer slot is 1 to 4.
            Dim questionSelect As Integer = rand.Next(1, 5)
            For ix = 1 To 4
                If questionSelect = ix Then ''print the answer in this slot
                    ' Chr(ix + 96) turns slot 1 to 4 into the letters a to d (ASCII 97 to 100).
                    optionText = c.ar(-1384905926) & Chr(ix + 96) & c.ar(-1384904823) & dirtyString(list(qIndex(printQestionIndex)).answer, False)
                Else
                    ''substitute a distractor in this slot
                    optionText = c.ar(-1384905926) & Chr(ix + 96) & c.ar(-1384904823) & dirtyString(distractors(searchCount), False)
                    ' Distractors are used in order 0, 1, 2 across the three slots that do not
                    ' hold the answer.
                    searchCount += 1
                End If

                ' Options are split to half the margin width, so long options wrap in a narrow
                ' column.
                optionLines = printMultiline(e, optionText, printFont, New Point(e.MarginBounds.Left, pos.Y), e.MarginBounds.Width / 2, 0)
                questionBlock &= optionLines.text & c.ar(-1384862106)

            Next
            result = Nothing

            ' The assembled block (question and four options) is split again at full width to
            ' learn its total height and whether it fits.
            result = printMultiline(e, questionBlock, printFont, New Point(e.MarginBounds.Left, pos.Y), e.MarginBounds.Width, 0)
            If result.NewPageRequired = False And optionLines.NewPageRequired = False Then

                g.DrawString(result.text, printFont, Brushes.Black, pos)
                pos.Y += result.splitTextHeight + 10
                offsetIndex += 1
            Else
                ' A question that does not fit on an otherwise empty page is drawn anyway and the
                ' cursor moves past it; without this the same question would come first on every
                ' new page and the job would never end.
                If offsetIndex = 0 Then
                    g.DrawString(result.text, printFont, Brushes.Black, pos)
                    printQestionIndex += 1
                End If

                e.HasMorePages = True
                ' Exit For keeps printQestionIndex on the question that did not fit, so the next
                ' page begins with it.
                Exit For

            End If
        Next
        ' Back to 1 after the last page so the next job starts with the header.
        If Not e.HasMorePages Then printQestionIndex = 1

    End Sub

    Private Sub prtFillInTheBlank_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles prtFillInTheBlank.PrintPage
        ' The 3001-slot array is discarded right away, as deck is pointed at qIndexSheet below.
        Dim deck(3000) As Integer ''For printed list index
        Dim printFontBold As New Font(printFont, FontStyle.Bold)
        Dim g As Graphics = ev.Graphics
        Dim pos As New Point(ev.MarginBounds.Left, ev.MarginBounds.Top)

        Dim splitLines As CyneTia.JC.Printing.lineSplitResult

        Dim textSize As SizeF = TextRenderer.MeasureText(c.ar(-1384905916), printFont)

        ' The order and the version are chosen once for the whole job by mnuFillInBlank_Click.
        deck = qIndexSheet

        If printQestionIndex = 1 Then
            ' The header matches the other sheets except the first and last lines, which use their
            ' own keys.
            splitLines = printMultiline(ev, c.ar(-1384905904), printFontBold, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384906047), printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384906239), printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384906211), printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 20
            splitLines = printMultiline(ev, c.ar(-1384905198) & globalTestVer, printFont, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 30
            splitLines = printMultiline(ev, c.ar(-1384905875), printFontBold, pos, ev.MarginBounds.Width, 0)
            g.DrawString(splitLines.text, printFontBold, Brushes.Black, pos)
            pos.Y += splitLines.splitTextHeight + 30

        End If

        For printQestionIndex = printQestionIndex To questionCount
            Dim questionLines As CyneTia.JC.Printing.lineSplitResult = Nothing
            Dim blankLines As CyneTia.JC.Printing.lineSplitResult = Nothing

            questionLines = printMultiline(ev, dirtyString(list(deck(printQestionIndex)).questionText, False), printFont, New Point(ev.MarginBounds.Left, pos.Y), ev.MarginBounds.Width - 50, 0)
            ' The blank text is split on its own at a narrower width, then joined under the
            ' question and split again, so the fit test covers the question and its blank
            ' together.
            blankLines = printMultiline(ev, c.ar(-1384906565), printFont, New Point(0, 0), ev.MarginBounds.Width - 100, 0)
            questionLines = printMultiline(ev, questionLines.text & c.ar(-1384904742) & blankLines.text, printFont, New Point(ev.MarginBounds.Left, pos.Y), ev.MarginBounds.Width - 50, 0)

            If Not questionLines.NewPageRequired And Not questionLines.RequiresMultiplePages Then
                g.DrawString(printQestionIndex & c.ar(-1384859718), printFont, Brushes.Black, pos)
                g.DrawString(questionLines.text, printFont, Brushes.Black, New Point(pos.X + textSize.Width, pos.Y))
                pos.Y += questionLines.splitTextHeight
                ' A rule from the text column to the right margin is drawn under each item, then
                ' three label heights of space are left for writing.
                g.DrawLine(Pens.Black, New Point(pos.X + textSize.Width, pos.Y), New Point(ev.MarginBounds.Right, pos.Y))
                pos.Y += textSize.Height * 3
            Else
                ' Only a question taller than a page is skipped; any other opens the next page.
                If questionLines.RequiresMultiplePages Then printQestionIndex += 1
                ev.HasMorePages = True
                Exit Sub
            End If
        Next

        ' Reached only when every remaining question fit, so the next rendering starts with the
        ' header.
        printQestionIndex = 1

    End Sub

#Region "Other Prints"
    Public Sub mnuNoteCards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNoteCards.Click
        ' The cursor is reset before the preview and the print dialog render, so both begin at the
        ' first card.
        printQestionIndex = 1
        Dim printPrevDia As PrintPreviewDialog = New PrintPreviewDialog()

        printPrevDia.Document = prtNotCards
        printPrevDia.Show()
        printDialog(prtNotCards, True)
    End Sub

    Public Sub mnuFillInBlank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFillInBlank.Click
        printQestionIndex = 1
        ReDim qIndexSheet(3000)
        ' Only the question order is shuffled here; the answer key reads the same qIndexSheet, so
        ' its numbering follows this sheet.
        schuffleDeck(qIndexSheet)
        globalTestVer = Int(Rnd() * 100000) + 1
        Dim printPrevDia As PrintPreviewDialog = New PrintPreviewDialog()

        printPrevDia.Document = prtFillInTheBlank
        printPrevDia.Show()
        printDialog(prtFillInTheBlank, True)
        ' The answer key is sent as a separate job after the sheet.
        printDialog(prtAnswers, True)

    End Sub

    Public Sub mnuMultipleChoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMultipleChoice.Click
        ' Each question needs the answer plus three distractors in four slots, so a deck smaller
        ' than four cards is refused with a message showing the count.
        If questionCount < 4 Then
            MsgBox(c.ar(-1384906551) & questionCount, MsgBoxStyle.OkOnly, String.Empty)
            Exit Sub
        End If

        printQestionIndex = 1
        ' Rnd() is in [0, 1), so Int(Rnd() * 100000) is 0 to 99999, and adding 1 gives 1 to
        ' 100000. The test header and the answer key show this one number.
        globalTestVer = Int(Rnd() * 100000) + 1

        ' schuffleDeck needs slots that hold no card number yet, so each job starts from new arrays.
        ReDim qIndexSheet(3000)
        ReDim aIndexSheet(3000)
        schuffleDeck(qIndexSheet)
        schuffleDeck(aIndexSheet)

        Dim printPrevDia As PrintPreviewDialog = New PrintPreviewDialog()
        printPrevDia.Document = prtMultipleChoice
        printPrevDia.Show()
        printDialog(prtMultipleChoice, True)
        ' The key lists answers in qIndexSheet order, so entry n is the answer to question n; it
        ' does not show which letter the answer landed on.
        printDialog(prtAnswers, True)
    End Sub

    Public Sub mnuMatching_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMatching.Click
        printQestionIndex = 1
        ' Must start False so the first page prints the header and then the answer list before any
        ' question.
        pageSwitchQuestion = False
        Dim ad(4) As Long
        Dim qd(4) As Long
        Dim printPrevDia As PrintPreviewDialog
        globalTestVer = Int(Rnd() * 100000) + 1

        ' schuffleDeck needs slots that hold no card number yet, so each job starts from new arrays.
        ReDim qIndexSheet(3000)
        ReDim aIndexSheet(3000)
        ' Two separate shuffles give the answer letters and question numbers different orders, so
        ' the student has to match them.
        schuffleDeck(qIndexSheet)
        schuffleDeck(aIndexSheet)

        printPrevDia = New PrintPreviewDialog()
        printPrevDia.Document = prtMatching
        printPrevDia.Show()
        printDialog(prtMatching, True)
        printDialog(prtAnswers, True)

    End Sub
#End Region

#Region "Print buttons"
    ''' <summary>
    ''' Handlers for the toolbar buttons that print pass their sender and arguments on to the menu
    ''' handlers, so both routes run the same setup.
    ''' </summary>
    Private Sub mnuPractice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPractice.Click
    End Sub

    Private Sub jcbPrintStudySheet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbPrintStudySheet.Click
        mnuQuestionSheet_Click(sender, e)
    End Sub

    Private Sub jcbPrintFlashCards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbPrintFlashCards.Click
        mnuNoteCards_Click(sender, e)
    End Sub

    Private Sub jcbPrintMCT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbPrintMCT.Click
        mnuMultipleChoice_Click(sender, e)
    End Sub

    Private Sub jcbPrintFITB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbPrintFITB.Click
        mnuFillInBlank_Click(sender, e)
    End Sub

    Private Sub jcbPrintMatching_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbPrintMatching.Click
        mnuMatching_Click(sender, e)
    End Sub

    Private Sub jcbStudySheet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbStudySheet.Click
        ' The save buttons fire their menu items through PerformClick instead of calling the
        ' handlers directly.
        mnuSaveStudySheet.PerformClick()
    End Sub

    Private Sub jcbFITB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbFITB.Click
        mnuSaveFillInTheBlank.PerformClick()
    End Sub

    Private Sub jcbMatching_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jcbMatching.Click
        mnuSaveMatching.PerformClick()
    End Sub
#End Region

    Private Sub prtAnswers_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtAnswers.PrintPage
        Dim n As Integer
        ' The title goes in row 0, the test version in row 1, and answer n in row n + 1, so the
        ' rows follow the numbers on the sheets.
        readyPrint(sender, e, position, 0, 0, printFont, c.ar(-1384906724), String.Empty)
        readyPrint(sender, e, position, 1, 0, printFont, c.ar(-1384905198) & globalTestVer & c.ar(-1384904742), String.Empty)
        For n = 1 To questionCount
            readyPrint(sender, e, position, n + 1, 0, printFont, n & c.ar(-1384904823) & dirtyString(list(qIndexSheet(n)).answer, False) & c.ar(-1384862106), String.Empty)
        Next

    End Sub

#End Region

#Region "toolBar"
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' The toolbar Print command fires the question sheet menu item.
        mnuQuestionSheet.PerformClick()
    End Sub

#End Region

#Region "editToolstrip"

    Private Sub toolStripDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        ' An empty deck has nothing to delete, so the user gets a message and nothing is changed.
        If questionCount < 1 Then
            MsgBox(c.ar(-1384906659), MsgBoxStyle.OkOnly, String.Empty)
            Exit Sub
        End If

        ' Deletes the card at currentPos; the meaning of True is defined by deleteQuestion.
        deleteQuestion(currentPos, True)
    End Sub

#End Region

#Region "otherToolstrip"
    Private Sub mnuDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDownload.Click
        ' Download and upload both start the same target through Process.Start, which hands the
        ' string to the operating system shell.
        Process.Start(c.ar(-1384906625))
    End Sub

    Private Sub mnuUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUpload.Click
        Process.Start(c.ar(-1384906625))
    End Sub

#End Region

End Class
