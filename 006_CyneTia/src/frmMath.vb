Option Explicit On

Friend Class frmMath
    Inherits System.Windows.Forms.Form
    Dim cor As frmCorrect = New frmCorrect()
    Private correctpgm As Short 'Number Correct
    Private incorrectpgm As Short 'Number Incorrect
    Private correct As Short
    Private incorrect As Short
    Private operation As String
    Private typedAnswer As String '-- Wich answer did you select?
    Private pimgs(100) As System.Drawing.Image 'Images to load for drawing
    Private mousex As Integer  'x coord of mouse
    Private mousey As Integer  'y coord of mouse

    Private Sub frmMath_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Convert.ToInt32(e.KeyChar)
            ' Backspace clears the whole entry, not one digit.
            Case Keys.Back
                typedAnswer = String.Empty
            Case Keys.Return
                checkAnswer()
                typedAnswer = String.Empty
            ' The minus key is accepted because subtraction answers can be negative.
            Case 45
                typedAnswer &= Chr(Convert.ToInt32(e.KeyChar))
            Case 48 To 57
                typedAnswer &= Chr(Convert.ToInt32(e.KeyChar))
        End Select
    End Sub

    Private Sub frmMath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        translateLanguage(Me, ToolTip1)
        ' Seeds Rnd so each run gives different questions.
        Randomize()
        ' Only slot 1 of pimgs is filled or read.
        pimgs(1) = Bitmap.FromFile(Application.StartupPath & "/Images/maths.bmp")
        re_draw()
    End Sub
    'see which radio option
    Public Function findWhichSelected(ByRef parent As Control) As Integer
        ' Returns the Tag of the first checked WrappingRadioButton and 0 when none is checked. The
        ' type test is exact, so subclasses are skipped.
        For i As Integer = 0 To parent.Controls.Count - 1
            If parent.Controls(i).[GetType]() Is GetType(WrappingRadioButton) Then
                Dim rdoBox As WrappingRadioButton = DirectCast(parent.Controls(i), WrappingRadioButton)
                If rdoBox.Checked Then
                    Return CInt(parent.Controls(i).Tag)
                End If
            End If
        Next
        Return 0
    End Function
    Private Sub new_question()

        correct = CShort(Int(Rnd() * 10) + 1)
        incorrect = CShort(Int(Rnd() * 10) + 1)

        ' The first operand goes up to 20 while the second stays 1 to 10 or the table number, so
        ' answers can be negative.
        If optSubtraction.Checked = True Then correct = CShort(Int(Rnd() * 20) + 1)
        Dim numsOfGroup As Integer
        numsOfGroup = findWhichSelected(gbNumbers)
        ' 0 means no times-table limit, so the random second operand is kept.
        If numsOfGroup <> 0 Then
            incorrect = CShort(findWhichSelected(gbNumbers))
        End If
        If optAddition.Checked = True Then operation = "+"
        If optSubtraction.Checked = True Then operation = "-"
        If optMultiplication.Checked = True Then operation = "x"
        If optDivsion.Checked = True Then
            operation = "/"
            ' Retries until the quotient is whole, so the typed answer can be compared exactly.
            ' Example: divisor fixed at 7, retries until the dividend is a multiple of 7 such as
            ' 56. If the starting 1-10 pair already divides, as 8 and 4 do, the loop never runs.
            Do While (correct / incorrect) <> Int(correct / incorrect)
                correct = CShort(Int(Rnd() * 100) + 1)
                ' The divisor is 2 to 100 and the dividend 1 to 100; a chosen times-table number
                ' replaces the divisor.
                incorrect = CShort(Int(Rnd() * 99) + 2)
                Try
                    numsOfGroup = findWhichSelected(gbNumbers)
                    If numsOfGroup <> 0 Then
                        incorrect = CShort(findWhichSelected(gbNumbers))
                    End If
                Catch
                End Try

            Loop
        End If
        Dim nOperation As Short
        If optMixed.Checked = True Then
            ' Picks 1 to 4, one per operation, each question.
            nOperation = CShort(Int(Rnd() * 4) + 1)

            If nOperation = 1 Then operation = "+"
            If nOperation = 2 Then operation = "-" : correct = CShort(Int(Rnd() * 20) + 1)
            If nOperation = 3 Then operation = "x"
            If nOperation = 4 Then
                operation = "/"
                ' Mixed division retries until the quotient is whole. Here too the times-table
                ' number replaces the divisor.
                Do While (correct / incorrect) <> Int(correct / incorrect)
                    correct = CShort(Int(Rnd() * 100) + 1)
                    incorrect = CShort(Int(Rnd() * 99) + 2)
                    Try
                        numsOfGroup = findWhichSelected(gbNumbers)
                        If numsOfGroup <> 0 Then
                            incorrect = CShort(findWhichSelected(gbNumbers))
                        End If
                    Catch
                    End Try

                Loop
            End If
        End If
    End Sub
    Private Sub update_display()
        On Error GoTo finished
        Dim strOperand As String = operation
        If operation = "x" Then strOperand = "*"
        If operation = "/" Then strOperand = ChrW(247)

        lblDisplay.Text = correct & " " & strOperand & " " & incorrect & "  = "
        ' Percentage example: 3 correct and 1 incorrect gives 75.
        If (correctpgm + incorrectpgm) > 0 Then
            lblStats.Text = "Correct:" & CStr(correctpgm) & " Incorrect:" & CStr(incorrectpgm) & " %:" & CStr((correctpgm / (correctpgm + incorrectpgm)) * 100) & ""
        Else
            lblStats.Text = "Correct:" & CStr(correctpgm) & " Incorrect:" & CStr(incorrectpgm) & ""
        End If
finished:
    End Sub
    Private Sub GlassButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart.Click
        gameArea.Top = 0
        gameArea.Left = 0
        gameArea.Width = Me.Width
        gameArea.Height = Me.Height
        gameArea.Visible = True
        ' The board covers the whole form; KeyPreview lets the form still read the typed answer.
        gameArea.BringToFront()

        If optAddition.Checked = True Then operation = "+"
        If optSubtraction.Checked = True Then operation = "-"
        If optMultiplication.Checked = True Then operation = "x"
        If optDivsion.Checked = True Then operation = "/"
        ' "\" marks mixed mode, matching chooseOperation; new_question then sets a real operator.
        If optMixed.Checked = True Then operation = "\"
        new_question()
        update_display()
        gameArea.Focus()

    End Sub

    Private Sub frmMath_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        On Error GoTo finished
        ' Keeps the form no smaller than 366 by 373.
        If MyBase.Width < 366 Then MyBase.Width = 366
        If MyBase.Height < 373 Then MyBase.Height = 373
finished:
    End Sub

    Private Sub DrawingArea_Background(ByRef graph As Graphics)
        graph.DrawImage(pimgs(1), 0, 0, pimgs(1).Width, pimgs(1).Height)
    End Sub
    Private Sub DrawingArea_operationNumbers(ByRef graph As Graphics)
        Using fnt As New System.Drawing.Font("Times New Roman", 35, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), brsh As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(0, 0, 0))
            graph.DrawString(CStr(correct), fnt, brsh, New System.Drawing.Point(410, 240))
            graph.DrawString(CStr(incorrect), fnt, brsh, New System.Drawing.Point(410, 335))
            graph.DrawString(chooseSign(operation), fnt, brsh, New System.Drawing.Point(320, 319))
            graph.DrawString(typedAnswer, fnt, brsh, New System.Drawing.Point(400, 459))
        End Using

    End Sub
    Private Sub DrawingArea_Summary(ByRef graph As Graphics)
        ' The summary is skipped until at least one answer is scored, keeping the percentage off a
        ' zero total.
        If (incorrectpgm + correctpgm) > 0 Then
            Using fnt As New System.Drawing.Font("Times New Roman", 14, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), brsh As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(0, 0, 0))
                graph.DrawString("Correct:" & CStr(correctpgm) & " Incorrect:" & CStr(incorrectpgm) & " %:" & CStr((correctpgm / (incorrectpgm + correctpgm)) * 100) & "", fnt, brsh, New System.Drawing.Point(10, 555))
            End Using
        End If
    End Sub
    Private Sub gameArea_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gameArea.Click
        ' Uses the position kept by MouseMove because the handler's EventArgs carries no
        ' coordinates.
        If checkIfInRange(mousex, mousey, 610, 452, 727, 531) Then
            checkAnswer()
            typedAnswer = String.Empty
        End If
    End Sub

    Private Sub gameArea_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles gameArea.MouseMove
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        mousex = CInt(X)
        mousey = CInt(Y)

    End Sub

    Private Sub Re_Draw()

        ' Drawn into a memory bitmap first, then assigned in one step, so a half-drawn frame is
        ' never shown.
        Dim bufBitMap As Bitmap = New Bitmap(gameArea.Width, gameArea.Height) '~~> Create the Buffer Bitmap
        Dim Graph As Graphics = Graphics.FromImage(bufBitMap) '~~> Create the Buffer Image

        '~~> Use this to clear the already drawn items
        Graph.FillRectangle(Brushes.Black, New Rectangle(0, 0, bufBitMap.Width, bufBitMap.Height))

        '~~> Draw the images

        DrawingArea_Background(Graph)
        DrawingArea_operationNumbers(Graph)
        DrawingArea_Summary(Graph)

        '~~> Paint the bitmap to the picturebox
        Dim oldImage As System.Drawing.Image = gameArea.BackgroundImage
        gameArea.BackgroundImage = bufBitMap
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Graph.Dispose()
    End Sub
    'check if answer is correct
    Private Sub checkAnswer()
        ' CDbl fails on an empty entry or a lone "-", so control jumps to finished: no score
        ' changes, no new question, and the caller then clears the entry.
        On Error GoTo finished
        If operation = "+" Then
            If CDbl(typedAnswer) = correct + incorrect Then
                cor = New frmCorrect("Correct", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct + incorrect))
                cor.ShowDialog()
                correctpgm = CShort(correctpgm + 1)
            Else
                cor = New frmCorrect("Incorrect", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct + incorrect))
                cor.ShowDialog()
                incorrectpgm = CShort(incorrectpgm + 1)
            End If
        End If
        If operation = "-" Then
            If CDbl(typedAnswer) = correct - incorrect Then
                cor = New frmCorrect("Correct", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct - incorrect))
                cor.ShowDialog()
                correctpgm = CShort(correctpgm + 1)
            Else
                cor = New frmCorrect("Incorrect", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct - incorrect))
                cor.ShowDialog()
                incorrectpgm = CShort(incorrectpgm + 1)
            End If
        End If
        If operation = "x" Then
            If CDbl(typedAnswer) = correct * incorrect Then
                cor = New frmCorrect("Correct", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct * incorrect))
                cor.ShowDialog()
                correctpgm = CShort(correctpgm + 1)
            Else
                cor = New frmCorrect("Incorrect", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct * incorrect))
                cor.ShowDialog()
                incorrectpgm = CShort(incorrectpgm + 1)
            End If
        End If
        If operation = "/" Then
            If CDbl(typedAnswer) = correct / incorrect Then
                cor = New frmCorrect("Correct", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct / incorrect))
                cor.ShowDialog()
                correctpgm = CShort(correctpgm + 1)
            Else
                cor = New frmCorrect("Incorrect", "" & CStr(correct) & " " & chooseSign(operation) & " " & CStr(incorrect) & " = " & CStr(correct / incorrect))
                cor.ShowDialog()
                incorrectpgm = CShort(incorrectpgm + 1)
            End If
        End If
        cor.Dispose()
        ' The next question is drawn only after an answer has been scored and its dialog closed.
        new_question()
        update_display()
        typedAnswer = String.Empty
        Re_Draw()
finished:
        update_display()
    End Sub

    ''' <summary>
    ''' Redraws on every tick so typed digits and the score appear without an explicit refresh.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Re_Draw()
    End Sub

    ''' <summary>
    ''' Maps the stored operator to the sign shown to the learner.
    ''' </summary>
    Private Function chooseSign(ByRef op As String) As String
        If op = "x" Then
            Return "*"
        ElseIf op = "/" Then
            Return Chr(247)
        Else
            Return op
        End If
    End Function

    ''' <summary>
    ''' "\" selects mixed mode.
    ''' </summary>
    Public Sub chooseOperation(ByVal op As String)
        If op = "+" Then optAddition.Checked = True
        If op = "-" Then optSubtraction.Checked = True
        If op = "x" Then optMultiplication.Checked = True
        If op = "/" Then optDivsion.Checked = True
        If op = "\" Then optMixed.Checked = True
    End Sub

End Class
