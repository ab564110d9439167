' Builds printable study sheets from the loaded question list, either as text files that are saved
' and then opened or as printed pages. The save handlers share one path: ask for a file, confirm
' any overwrite, write every line through file number 1, then open the result. The
' fill-in-the-blank and multiple-choice handlers call testSheetHeader first, because it draws the
' qIndexSheet order and globalTestVer that the sheet lines and the answer key in saveWorksheet
' both read. The two PrintPage handlers use the field aji to pick up, on each new page, from the
' question where the previous page stopped.
Imports System.IO
Imports CyneTia.JC
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO.Compression
Imports TXTextControl
Imports MeldeTra
Imports Newtonsoft.Json
Imports CyneTia.JC.MatchType
Partial Friend Class frmStudy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of the next question to print, kept between PrintPage calls so a job carries on across
    ''' pages; a value of 1 also marks the first page, which gets the header, and each handler sets
    ''' it back to 1 after the last question.
    ''' </summary>
    Private aji As Integer

#Region "save/print Puzzle"

    Public Sub mnuSaveMatching_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveMatching.Click
        ' Any error jumps to ErrorHandler, which only shows the message, so a failure ends the
        ' save partway through.
        On Error GoTo ErrorHandler
        Dim i As Integer
        Dim x As Integer
        Dim startvalue As Integer
        Dim ranArr() As Integer
        Dim ranArr2() As Integer
        ' Start 1 and count -1 make Replace change every backslash, and the result is the name the
        ' dialog suggests.
        Dim dbName As System.String = Replace(filename, "\", "/", 1, -1, CompareMethod.Text)
        Dim puzzlePath As String = findBestPath()
        Dim saveName As String = saveDialog(puzzlePath, dbName, "Save Matching Worksheet", ".txt")
        ' A cancelled dialog returns an empty string, and nothing is written.
        If saveName = String.Empty Then Exit Sub
        ' A name with no ".txt" anywhere in it is passed to insertText with position Len(saveName)
        ' to get the extension.
        If InStr(1, saveName, ".txt") < 1 Then
            saveName = insertText(saveName, ".txt", Len(saveName))
        End If
        ' Starts at 1, the value MsgBox returns for OK, so a new file is written without asking;
        ' Cancel returns 2 and skips the write.
        Dim result As Integer = 1
        Dim aFile As System.IO.FileInfo
        aFile = New System.IO.FileInfo(saveName)
        If aFile.Exists Then
            result = MsgBox("File Already Exists Do You Want To Overwrite ( " & saveName, MsgBoxStyle.OkCancel)
        End If
        If result = 1 Then

            ' InStr returns 0 when the text is absent, and Nothing compares as 0 for an Integer,
            ' so this branch runs only when the upper-cased path contains the folder name; the
            ' path is then rewritten by dropping the listed spellings of that folder and
            ' collapsing doubled slashes.
            If InStr(UCase(saveName), "CYNETIA HUB") <> Nothing Then
                MsgBox("File can not be saved in the CyneTia folder it must be saved in documents")
                saveName = Replace(saveName, "\", "/")
                saveName = Replace(saveName, "CYNETIA/", "/")
                saveName = Replace(saveName, "CYNETIA Hub/Games/", "/")
                saveName = Replace(saveName, "CYNETIA HUB", "/")
                saveName = Replace(saveName, "CYNETIA HUB/Games/", "/")
                saveName = Replace(saveName, "CyneTia Hub/Games/", "/")
                saveName = Replace(saveName, "CyneTia Hub", "/")
                saveName = Replace(saveName, "//", "/")
            End If
            FileOpen(1, saveName, OpenMode.Output)
            ' Two separate orders come from schuffleDeck, one for the lettered answers and one for
            ' the numbered questions; indices 1 to questionCount are read, so more than 3000
            ' questions would run past the arrays.
            ReDim ranArr(3000)
            ReDim ranArr2(3000)
            schuffleDeck(ranArr)
            schuffleDeck(ranArr2)
            ' Rnd is in [0, 1), so this is 1 to 100000; for example Rnd = 0.42 gives 42001. The
            ' same number is written again above the key so that a sheet and its key can be
            ' matched.
            startvalue = Int(Rnd() * 100000) + 1
            PrintLine(1, "<startValue>")
            PrintLine(1, "<type>Matching</type>")
            PrintLine(1, "</startValue>")
            PrintLine(1, "    " & Chr(34) & "StartValue" & Chr(34) & ": " & Chr(34) & startvalue & Chr(34))
            PrintLine(1, "    " & Chr(34) & "Type" & Chr(34) & ": " & Chr(34) & "Matching" & Chr(34) & ",")
            PrintLine(1, "    " & Chr(34) & "MatchingList" & Chr(34) & ": [")
            PrintLine(1, "{")
            PrintLine(1, "  {")
            ' Letter i carries the answer of list entry ranArr(i).
            For i = 1 To questionCount

                PrintLine(1, "" & convertToLetterString(CShort(i)) & Chr(34) & ":" & Chr(34) & _
                          dirtyString(list(ranArr(i)).answer, False) & Chr(34))
            Next i
            PrintLine(1, "  ],")
            '-------------------------------------Answer Key-----------------------------------------------
            For i = 1 To questionCount
                PrintLine(1, "      {" & Chr(34) & i & Chr(34) & ":" & Chr(34) & _
                          dirtyString(list(ranArr2(i)).questionText, False) & "  ],")
            Next
            PrintLine(1, "  ],")
            PrintLine(1, "  " & "<Key>")
            PrintLine(1, "    " & Chr(34) & "StartValue" & Chr(34) & ": " & Chr(34) & startvalue & "  ],")
            'prints out the answer key startValue-------------
            For i = 1 To questionCount
                For x = 1 To questionCount
                    If ranArr(x) = ranArr2(i) Then
                        PrintLine(1, "" & i & Chr(34) & ":" & Chr(34) & _
                                  convertToLetterString(CShort(x)) & Chr(34))
                    End If
                Next x
            Next i
            ' FileClose with no arguments closes every file opened with FileOpen.
            FileClose()
            Process.Start(saveName)
        End If
        Exit Sub
ErrorHandler:
        If Not Err.Description = "" Then
            MsgBox(Err.Description)
        End If
    End Sub

    ' The fill-in-the-blank, multiple-choice and note-card worksheets hold what their PrintPage
    ' handlers lay out on paper, written to a text file the way the two worksheets above are.
    Public Sub mnuSaveFillInTheBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveFillInTheBlank.Click
        ' Each question appears in qIndexSheet order under its number, so that the key written by
        ' saveWorksheet lines up with it.
        Dim sheet As List(Of String) = testSheetHeader(c.ar(-1384905904), c.ar(-1384905875))
        For i As Integer = 1 To questionCount
            sheet.Add(i & c.ar(-1384859718) & dirtyString(list(qIndexSheet(i)).questionText, False) & c.ar(-1384904742) & c.ar(-1384906565))
        Next
        saveWorksheet(sheet, "Save Fill In The Blank Worksheet", True)
    End Sub

    Public Sub mnuSaveMultipleChoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveMultipleChoice.Click
        ' Each question needs four options, so a list of fewer than four questions is refused.
        If questionCount < 4 Then
            MsgBox(c.ar(-1384906551) & questionCount, MsgBoxStyle.OkOnly, String.Empty)
            Exit Sub
        End If
        Dim sheet As List(Of String) = testSheetHeader(c.ar(-1384906077), c.ar(-1384905734))
        For i As Integer = 1 To questionCount
            sheet.Add(i & c.ar(-1384904823) & convertToQuestion(dirtyString(list(qIndexSheet(i)).questionText, False)))
            ' The answer takes one of the four slots a to d at random, the distractors the others.
            Dim options As New List(Of String)(findDistractors(qIndexSheet(i)))
            options.Insert(rand.Next(0, 4), list(qIndexSheet(i)).answer)
            For ix As Integer = 1 To 4
                ' Chr(ix + 96) gives the character codes 97 to 100, which are a to d.
                sheet.Add(c.ar(-1384905926) & Chr(ix + 96) & c.ar(-1384904823) & dirtyString(options(ix - 1), False))
            Next
        Next
        saveWorksheet(sheet, "Save Multiple Choice Worksheet", True)
    End Sub

    Public Sub mnuSaveNoteCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveNoteCards.Click
        ' Cards follow the list order without shuffling and have no answer key.
        Dim sheet As New List(Of String)({"Question       Answer", "Cut Alone the dotted line", StrDup(40, "-")})
        For i As Integer = 1 To questionCount
            ' The question part is padded to 40 characters so that answers line up; a longer
            ' question pushes its answer to the right.
            sheet.Add(("Question: " & Chr(34) & dirtyString(list(i).questionText, False) & Chr(34)).PadRight(40) & "Answer: " & Chr(34) & dirtyString(list(i).answer, False) & Chr(34))
            sheet.Add(StrDup(40, "-"))
        Next
        saveWorksheet(sheet, "Save Note Cards Worksheet", False)
    End Sub

    ' The header of the printed tests, with a new order and version for each worksheet, as the print
    ' menu handlers choose them for each job.
    Private Function testSheetHeader(ByVal title As String, ByVal directions As String) As List(Of String)
        ' A key written by saveWorksheet matches only the sheet built after the most recent call,
        ' since both read this order and globalTestVer.
        ReDim qIndexSheet(3000)
        schuffleDeck(qIndexSheet)
        globalTestVer = Int(Rnd() * 100000) + 1
        Return New List(Of String)({title, c.ar(-1384906047), c.ar(-1384906239), c.ar(-1384906211), c.ar(-1384905198) & globalTestVer, directions})
    End Function

    ' Asks for the file, then writes the sheet and, for a test, the answer key prtAnswers prints.
    Private Sub saveWorksheet(ByVal sheet As List(Of String), ByVal title As String, ByVal answerKey As Boolean)
        On Error GoTo ErrorHandler
        ' The suggested name is the open file's name with Extension swapped for ".txt".
        Dim saveName As String = saveDialog(findBestPath(), Replace(filename, Extension, ".txt", 1, -1, CompareMethod.Text), title, ".txt")
        If saveName = String.Empty Then Exit Sub
        If InStr(1, saveName, ".txt") < 1 Then saveName = insertText(saveName, ".txt", Len(saveName))
        Dim result As Integer = 1
        If New System.IO.FileInfo(saveName).Exists Then result = MsgBox("File Already Exists Do You Want To Overwrite ( " & saveName, MsgBoxStyle.OkCancel)
        If result = 1 Then
            FileOpen(1, saveName, OpenMode.Output)
            For Each line As String In sheet
                PrintLine(1, line)
            Next
            ' The key repeats the version and lists answers in the same qIndexSheet order, so key
            ' line n answers sheet question n.
            If answerKey Then
                PrintLine(1, c.ar(-1384906724))
                PrintLine(1, c.ar(-1384905198) & globalTestVer & c.ar(-1384904742))
                For n As Integer = 1 To questionCount
                    PrintLine(1, n & c.ar(-1384904823) & dirtyString(list(qIndexSheet(n)).answer, False) & c.ar(-1384862106))
                Next
            End If
            FileClose(1)
            Process.Start(saveName)
        End If
        Exit Sub
ErrorHandler:
        If Not Err.Description = "" Then MsgBox(Err.Description)
        ' Closing file 1 here means a failed write does not leave that file number open for the
        ' next save.
        FileClose(1)
    End Sub
    Public Sub mnuQuestionSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuestionSheet.Click
        Dim oPPD As PrintPreviewDialog
        ' The preview starts at question 1; a print that ran to the end sets aji back to 1, so
        ' printDialog starts again from the top.
        aji = 1
        oPPD = New PrintPreviewDialog
        oPPD.Document = prtQuestAnsSheet
        oPPD.ShowDialog()
        printDialog(prtQuestAnsSheet, True)
    End Sub
    Private Sub prtQuestAnsSheet_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtQuestAnsSheet.PrintPage
        Dim topMargin As Integer = e.MarginBounds.Top
        Dim g As Graphics = e.Graphics
        ' A bold title font at twice the print size, measured in pixels.
        Dim pFont As Font = New Font(printFont.FontFamily, printFont.Size * 2, FontStyle.Bold, GraphicsUnit.Pixel)
        If aji = 1 Then
            g.DrawString("CyneTia Questions", pFont, Brushes.Black, e.MarginBounds.Left, topMargin)
            ' The space below the title is twice the font size.
            topMargin += pFont.Size * 2
        End If
        g.DrawLine(Pens.Black, New Point(e.MarginBounds.Left, topMargin), New Point(e.MarginBounds.Right, topMargin))
        ' The field itself is the loop variable, so its value survives when the page ends early
        ' and the next page resumes from it.
        For aji = aji To questionCount
            Dim BoxHeight As Integer
            Dim splitText As lineSplitResult
            Dim splitText2 As lineSplitResult
            ' Both texts are measured in half the margin width, and the taller of the two sets the
            ' row height.
            splitText = printMultiline(e, dirtyString(list(aji).questionText, False), printFont, New Point(e.MarginBounds.Left, topMargin), e.MarginBounds.Width / 2, 0)
            splitText2 = printMultiline(e, dirtyString(list(aji).answer, False), printFont, New Point(e.MarginBounds.Left, topMargin), e.MarginBounds.Width / 2, 0)
            If splitText.splitTextHeight > splitText2.splitTextHeight Then
                BoxHeight = splitText.splitTextHeight
            Else
                BoxHeight = splitText2.splitTextHeight
            End If
            If Not splitText.NewPageRequired And Not splitText2.NewPageRequired Then
                Dim verticalMargin As Integer
                ' Each text is centred vertically in the row; for example a row of 60 and a text
                ' of 20 give an offset of 20.
                verticalMargin = ((BoxHeight / 2) - (splitText.splitTextHeight / 2))
                g.DrawString(splitText.text, printFont, Brushes.Black, New Point(e.MarginBounds.Left, topMargin + verticalMargin))
                verticalMargin = ((BoxHeight / 2) - (splitText2.splitTextHeight / 2)) 'split text 2 is the answer text
                g.DrawString(splitText2.text, printFont, Brushes.Black, New Point(e.MarginBounds.Left + (e.MarginBounds.Width / 2), topMargin + verticalMargin))

                topMargin += (BoxHeight + 5)

                g.DrawLine(Pens.Black, New Point(e.MarginBounds.Left, topMargin), New Point(e.MarginBounds.Right, topMargin))
                topMargin += 5
            Else
                ' aji still holds the question that did not fit, so the next page starts with it.
                e.HasMorePages = True
                Exit Sub
            End If
        Next
        aji = 1
    End Sub

#End Region
#Region "Print card setup code"
    ''' <summary>
    ''' Each page draws a dashed rule, the logo, a dotted cut line down the centre and
    ''' question/answer rows, and an overflowing row moves to the next page in the same way as the
    ''' question sheet.
    ''' </summary>
    Private Sub prtNotCards_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtNotCards.PrintPage
        Dim g As Graphics
        Dim b As Font
        b = New Font(printFont.FontFamily, printFont.Size * 2, FontStyle.Bold, printFont.Unit)
        g = e.Graphics
        Dim topMargin As Integer
        Dim pP As New Point(e.MarginBounds.Left, e.MarginBounds.Top)
        Dim lineHeight As Integer
        Dim block(4) As Integer
        ' Used below as the minimum row height and also passed to printMultiline.
        Dim lineWidth As Integer = 100
        Dim splitText As lineSplitResult
        Dim splitText2 As lineSplitResult
        ' The label widths set aside room for "Question: " and "Answer: " before each text.
        Dim questionHeader As SizeF = (CType(TextRenderer.MeasureText("Question: ", printFont), SizeF))
        Dim answerHeader As SizeF = (CType(TextRenderer.MeasureText("Answer: ", printFont), SizeF))

        ''''''''''''''''''''''''
        'setting the top header
        ''''''''''''''''''''''''
        g.SmoothingMode = SmoothingMode.HighQuality
        If aji = 1 Then
            splitText = printMultiline(e, "Question       Answer", b, pP, e.MarginBounds.Width, 0)
            g.DrawString(splitText.text, b, Brushes.Black, pP)
            pP.Y += splitText.splitTextHeight + 20
        End If
        '----------------------------------------------------------------------------------------
        'drawing the dots down the page
        '----------------------------------------------------------------------------------------
        topMargin = e.MarginBounds.Left
        ' topMargin is reused here as an x position: 4-unit dashes every 8 units, that is a 4-unit
        ' dash followed by a 4-unit gap, across the margins.
        Do While topMargin + 4 < e.MarginBounds.Right ' (total dots across page plus space between dots)
            g.DrawLine(Pens.Black, New Point(topMargin, pP.Y), New Point(topMargin + 4, pP.Y))
            topMargin += 8
        Loop
        '-------------------------------------------
        'Drawing the picture in the right hand side 
        '-------------------------------------------
        Dim logo As Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "images", "logo.png"))
        ' The logo's bottom edge rests on the dashed rule at the right margin.
        g.DrawImage(logo, (e.MarginBounds.Right - logo.Width), (pP.Y - logo.Height), logo.Width, logo.Height)
        ' From here topMargin is a y position: the cut line starts 8 units above the rule.
        topMargin = pP.Y - 8
        '-----------------
        'Cutting line
        '----------------
        Dim cutString As SizeF = TextRenderer.MeasureText("Cut Alone the dotted line", printFont)
        ' The label is centred on the full page width, not the margins, and sits 3 units above the
        ' cut line.
        g.DrawString("Cut Alone the dotted line", printFont, Brushes.Black, New Point(CInt((e.PageBounds.Width / 2) - (cutString.Width / 2)), (topMargin - cutString.Height - 3)))

        ' One 1-by-1 dot every 4 units down the page centre, as far as the bottom margin.
        Do While topMargin < e.MarginBounds.Bottom
            g.FillEllipse(Brushes.Black, New Rectangle(CInt(e.PageBounds.Width / 2), topMargin, 1, 1))
            topMargin += 4
        Loop
        '------------------------------------------------------------------------------
        'Printing the text
        '------------------------------------------------------------------------------
        For aji = aji To questionCount

            ' Each text fits in half the margin width less its label, 20 and 50; for example a
            ' width of 700 and a label of 70 leave 350 - 90 - 50 = 210.
            splitText = printMultiline(e, Chr(34) & dirtyString(list(aji).questionText, False) & Chr(34), printFont, New Point(e.MarginBounds.Left, pP.Y), CInt((e.MarginBounds.Width / 2) - (questionHeader.Width + 20) - 50), lineWidth)
            splitText2 = printMultiline(e, Chr(34) & dirtyString(list(aji).answer, False) & Chr(34), printFont, New Point(e.MarginBounds.Left, pP.Y), CInt((e.MarginBounds.Width / 2) - (answerHeader.Width + 20) - 50), lineWidth)

            'If Splittext > splittext2  then SplitHeight = SplitText else Split = Splittext2
            If splitText.splitTextHeight > splitText2.splitTextHeight Then
                lineHeight = splitText.splitTextHeight
            Else
                lineHeight = splitText2.splitTextHeight
            End If
            ' No row is shorter than lineWidth.
            If lineHeight < lineWidth Then
                lineHeight = lineWidth
            End If
            If Not splitText.NewPageRequired And Not splitText2.NewPageRequired Then
                '''''''''''''''''''''''''''''''''''''
                'Draw the text for the handwriting
                '''''''''''''''''''''''''''''''''''''
                Dim verticalMargin As Integer
                'change the int to a float if you need the handwriting line moved
                verticalMargin = ((lineHeight / 2) - (splitText.splitTextHeight / 2))
                Dim horizontalMargin As Integer
                ' The text is centred on the middle of its half, which is a quarter of the width;
                ' for example 700 / 4 - 150 / 2 = 100.
                horizontalMargin = ((e.MarginBounds.Width / 4) - (splitText.splitTextWidth / 2))
                g.DrawString("Question: ", printFont, Brushes.Black, New Point(e.MarginBounds.Left + horizontalMargin, pP.Y + verticalMargin))
                g.DrawString(splitText.text, printFont, Brushes.Black, New Point(CInt(e.MarginBounds.Left + horizontalMargin + questionHeader.Width), pP.Y + verticalMargin))
                '----------------------------------------------------------------------------------------'
                verticalMargin = ((lineHeight / 2) - (splitText2.splitTextHeight / 2))
                horizontalMargin = ((e.MarginBounds.Width / 4) - (splitText2.splitTextWidth / 2))
                g.DrawString("Answer: ", printFont, Brushes.Black, New Point(CInt(e.MarginBounds.Left + (e.MarginBounds.Width / 2) + horizontalMargin), (pP.Y + verticalMargin)))
                g.DrawString(splitText2.text, printFont, Brushes.Black, New Point(CInt(e.MarginBounds.Left + (e.MarginBounds.Width / 2) + horizontalMargin + answerHeader.Width), pP.Y + verticalMargin))

                'will draw line under the Question and Answer
                pP.Y += lineHeight + 5
                'draw the cut line
                topMargin = e.MarginBounds.Left
                Do While topMargin + 4 < e.MarginBounds.Right ' (total dots across page plus space between dots)
                    g.DrawLine(Pens.Black, New Point(topMargin, pP.Y), New Point(topMargin + 4, pP.Y))
                    topMargin += 8
                Loop
            Else
                ' aji keeps the question that did not fit, so the next page begins with it.
                e.HasMorePages = True
                Exit Sub
            End If
        Next
        ' Reset so that the next job starts from question 1 with the header.
        aji = 1
        e.HasMorePages = False
    End Sub
#End Region
End Class
