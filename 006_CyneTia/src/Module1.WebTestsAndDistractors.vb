' Turns the study list into quiz web pages and runs single study questions. Four page writers each
' shuffle the 1-based list, then send JavaScript array literals of escaped question and answer
' text to file number 1 between top, middle and bottom HTML sections written by helper routines;
' each finishes with FileClose. askAQuestion picks the current item, asks it through a dialog, and
' updates that item's right, wrong and streak counters. findDistractors and findDistractor build
' wrong answers for an item. The remaining routines split a string list out of XML text and step
' currentPos around the list with wraparound.
Imports System.IO
Imports TXTextControl
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Math
Imports CoreClasses
Imports CoreClasses.globals
Imports CoreClasses.GoogleTranslator

Partial Module Module1

    'Current position in the questions array - holds the array
    'entry of the last question displayed - either to be displayed
    'or to be answered.

    'Set to "True" when the list has to be saved to file.

    'These three variables store the state of the header checkboxes so
    'that we don't have to reread them when creating the study list.

    'Whether or not the check boxes are "checked".

    'used by askQuestion to figure out last answer correct or not to send to Key Stage 3 List Tracking function


#Region "  Web Testing Webpage Code"


    ''' <summary>
    ''' Writes the flashcard test page: a flat answers array of question/answer pairs in shuffled
    ''' order, then one arrayOfQuestions assignment per question.
    ''' </summary>
    Public Sub writeHTML()

        Dim intCurrentPosition(3000) As Short
        Dim shuffledOrder(3000) As Integer
        Dim timesThroughDeck As Integer

        Dim numberToAdd As Long = CType(Int(Rnd() * 100000) + 1, Long)
        ' The entries of shuffledOrder at 1 to questionCount are read below as indices into list,
        ' so they set the order in which items appear on the page.
        schuffleDeck(shuffledOrder)


        webTestTopHTML()

        PrintLine(1, vbTab + "var numberOfQuestions = " & questionCount & ";")
        PrintLine(1, vbTab + "var arrayOfAnswers = new Array(numberOfQuestions);")
        PrintLine(1, vbTab + "var arrayOfQuestions = new Array(numberOfQuestions);")

        ' Each row ends with a comma, the last row included; a JavaScript array literal allows one
        ' trailing comma without adding an element, so the array holds exactly two entries per
        ' question.
        PrintLine(1, vbTab + "arrayOfAnswers = [")
        For timesThroughDeck = 1 To questionCount
            PrintLine(1, vbTab + vbTab + """" & scriptStringText(list(shuffledOrder(timesThroughDeck)).questionText) & """, """ & scriptStringText(list(shuffledOrder(timesThroughDeck)).answer) & """,")
        Next
        PrintLine(1, "];")

        writeWebTestMiddle()


        For timesThroughDeck = 1 To questionCount

            ' arrayOfQuestions is filled from index 1, following the 1-based numbering of list.
            PrintLine(1, vbTab + vbTab + vbTab & "arrayOfQuestions[" & CStr(timesThroughDeck) & "] = """ & scriptStringText(list(shuffledOrder(timesThroughDeck)).questionText) & """;")
            PrintLine(1, vbTab + vbTab + vbTab & "arrayOfQuestions[" & CStr(timesThroughDeck - 1) & "];")


        Next

        writeWebTestBottom()

        ' With no arguments, FileClose closes every file opened with FileOpen, not just file
        ' number 1.
        FileClose()

    End Sub

    ''' <summary>
    ''' Writes the multiple-choice page. For each question it emits a six-entry record: question,
    ''' correct answer, then the answers of four list items chosen by schuffleDeckWithAns.
    ''' </summary>
    Public Sub writeMultiChoiceHTML()

        Dim multipleChoiceResults(4) As Short
        Dim multipleChoiceIsOrderRight(4) As Integer
        Dim intCurrentPosition(3000) As Short
        Dim intRandomAnswers(3000) As Integer
        Dim timesThroughDeck As Integer
        Dim timesThroughDeck2 As Integer
        Dim numberToAdd As Long

        webTestTopHTML()


        ' With fewer than four items there are not enough answers to fill four choices, so a
        ' message is shown and no answer rows are written; the middle and bottom sections are
        ' still written and the file is closed.
        If questionCount < 4 Then

            MsgBox("There are too few questions for a multiple choice quiz.  At least four questions are required.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, String.Empty)

        Else

            numberToAdd = CType(Int(Rnd() * 100000) + 1, Long)
            schuffleDeck(intRandomAnswers)


            'need to output a test to website with 3-5 questions in plain text
            PrintLine(1, vbTab + "var numberOfQuestions = " & questionCount & ";")
            PrintLine(1, vbTab + "var arrayOfAnswers = new Array(numberOfQuestions);")
            PrintLine(1, vbTab + "var arrayOfQuestions = new Array(numberOfQuestions);")

            PrintLine(1, vbTab + "arrayOfAnswers = [")
            For timesThroughDeck = 1 To questionCount

                ' Picks the slot, 1 to 4, for the correct choice; for example, Rnd() = 0.6 gives
                ' Int(2.4) + 1 = 3.
                intCurrentPosition(timesThroughDeck) = CType(Int(Rnd() * 4) + 1, Short)
                multipleChoiceResults(intCurrentPosition(timesThroughDeck)) = intCurrentPosition(timesThroughDeck)

                'Figure out if answers are in right order or not
                schuffleDeckWithAns(multipleChoiceIsOrderRight, intCurrentPosition(timesThroughDeck), intRandomAnswers(timesThroughDeck), 4)

                PrintLine(1, vbTab + vbTab + """" & scriptStringText(list(intRandomAnswers(timesThroughDeck)).questionText) & """, """ & scriptStringText(list(intRandomAnswers(timesThroughDeck)).answer) & """,")
                ' Entries 1 to 4 of multipleChoiceIsOrderRight are list indices, one per choice,
                ' in the order shown on the page.
                For timesThroughDeck2 = 1 To 4
                    PrintLine(1, vbTab + vbTab + vbTab + """" & scriptStringText(list(multipleChoiceIsOrderRight(timesThroughDeck2)).answer) & """,")
                Next
                PrintLine(1, String.Empty)
            Next
            PrintLine(1, "];")

        End If


        writeWebTestMiddle()

        If questionCount < 4 Then

            MsgBox("There are too few questions for a multiple choice quiz.  At least four questions are required.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, String.Empty)

        Else

            'Write the answers to file.
            For timesThroughDeck = 1 To questionCount

                'Right Answer selected: 
                multipleChoiceResults(intCurrentPosition(timesThroughDeck)) = intCurrentPosition(timesThroughDeck)

                schuffleDeckWithAns(multipleChoiceIsOrderRight, intCurrentPosition(timesThroughDeck), intRandomAnswers(timesThroughDeck), 4)

                PrintLine(1, vbTab + vbTab + vbTab & "arrayOfQuestions[" & CStr(timesThroughDeck) & "] = """ & scriptStringText(list(intRandomAnswers(timesThroughDeck)).questionText) & """;")

                For timesThroughDeck2 = 1 To 4

                    PrintLine(1, vbTab + vbTab + vbTab & "arrayOfQuestions[" & CStr(timesThroughDeck - 1) & "] = """ & scriptStringText(list(multipleChoiceIsOrderRight(timesThroughDeck2)).answer) & """ + """ & scriptStringText(list(multipleChoiceIsOrderRight(timesThroughDeck2)).answer) & """;")

                Next

            Next

        End If

        writeWebTestBottom()

        FileClose()

    End Sub

    ''' <summary>
    ''' Writes the word search page. Each question becomes one row holding the question once and its
    ''' answer twice, in the array named arrayOfWordSearchWords.
    ''' </summary>
    Public Sub writeWordSearch()
        Dim multipleChoiceResults(4) As Short
        Dim multipleChoiceIsOrderRight(4) As Integer
        Dim intCurrentPosition(3000) As Short
        Dim shuffledOrder(3000) As Integer
        Dim timesThroughDeck As Integer
        Dim numberToAdd As Long
        Dim x As String

        webWordSearchTopHTML()

        numberToAdd = CType(Int(Rnd() * 100000) + 1, Long)
        schuffleDeck(shuffledOrder)


        'need to output a test to website with 3-5 questions in plain text
        PrintLine(1, vbTab + "var numberOfQuestions = " & questionCount & ";")
        PrintLine(1, vbTab + "var arrayOfAnswers = new Array(numberOfQuestions);")
        PrintLine(1, vbTab + "var arrayOfQuestions = new Array(numberOfQuestions);")
        PrintLine(1, vbTab + "var arrayOfWordSearchWords = [")


        'Write the answers to file.
        For timesThroughDeck = 1 To questionCount

            intCurrentPosition(timesThroughDeck) = CType(Int(Rnd() * 4) + 1, Short)
            multipleChoiceResults(intCurrentPosition(timesThroughDeck)) = intCurrentPosition(timesThroughDeck)

            'Correct Answer.
            schuffleDeckWithAns(multipleChoiceIsOrderRight, intCurrentPosition(timesThroughDeck), shuffledOrder(timesThroughDeck), 4)

            x = vbTab + vbTab + """" & scriptStringText(list(shuffledOrder(timesThroughDeck)).questionText) & """, """ & scriptStringText(list(shuffledOrder(timesThroughDeck)).answer) & """, """ & scriptStringText(list(shuffledOrder(timesThroughDeck)).answer) & """;"

            ' Only the final row is changed: its closing "; becomes ", which places a trailing
            ' comma before the closing bracket.
            If timesThroughDeck = questionCount Then x = x.Replace(""";", """,")
            PrintLine(1, x)

        Next

        PrintLine(1, "];") ' used for word search

        webWordSearchMiddleHTML()

        webWordSearchBottomHTML()


        FileClose()

    End Sub

    ''' <summary>
    ''' Writes the hangman page. The row format and array name are the same as the word search page,
    ''' but rows are written only when there are at least four items, and no middle section is
    ''' written.
    ''' </summary>
    Public Sub writeHangMan()

        Dim multipleChoiceResults(4) As Short
        Dim multipleChoiceIsOrderRight(4) As Integer
        Dim intCurrentPosition(3000) As Short
        Dim shuffledOrder(3000) As Integer
        Dim timesThroughDeck As Integer
        Dim numberToAdd As Long
        Dim x As String

        'write HTML

        webHangManTopHTML()


        If questionCount < 4 Then

            MsgBox("There are too few questions for a multiple choice quiz.  At least four questions are required.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, String.Empty)

        Else

            numberToAdd = CType(Int(Rnd() * 100000) + 1, Long)
            schuffleDeck(shuffledOrder)

            'need to output a test to website with 3-5 questions in plain text
            PrintLine(1, vbTab + "var numberOfQuestions = " & questionCount & ";")
            PrintLine(1, vbTab + "var arrayOfAnswers = new Array(numberOfQuestions);")
            PrintLine(1, vbTab + "var arrayOfQuestions = new Array(numberOfQuestions);")
            PrintLine(1, vbTab + "var arrayOfWordSearchWords = [")


            'Write the answers to file.
            For timesThroughDeck = 1 To questionCount

                intCurrentPosition(timesThroughDeck) = CType(Int(Rnd() * 4) + 1, Short)
                multipleChoiceResults(intCurrentPosition(timesThroughDeck)) = intCurrentPosition(timesThroughDeck)

                'Correct Answer.
                schuffleDeckWithAns(multipleChoiceIsOrderRight, intCurrentPosition(timesThroughDeck), shuffledOrder(timesThroughDeck), 4)

                x = vbTab + vbTab + """" & scriptStringText(list(shuffledOrder(timesThroughDeck)).questionText) & """, """ & scriptStringText(list(shuffledOrder(timesThroughDeck)).answer) & """, """ & scriptStringText(list(shuffledOrder(timesThroughDeck)).answer) & """;"
                ' As on the word search page, only the last row's closing "; is turned into ",
                ' because escaping leaves no other quote-semicolon pair in the row.
                If timesThroughDeck = questionCount Then x = x.Replace(""";", """,")
                PrintLine(1, x)


            Next

            PrintLine(1, "];") ' used for word search, overides earlier hide of this

        End If

        webHangManBottomHTML()

        FileClose()

    End Sub

    'Returns the text as the body of a JavaScript string literal.
    Private Function scriptStringText(ByVal text As String) As String
        ' Nothing becomes an empty literal body instead of raising an error.
        If text Is Nothing Then Return String.Empty
        Dim sb As New System.Text.StringBuilder(text.Length)
        For Each c As Char In text
            Select Case c
                ' Escaping goes one character at a time, so the backslashes added by later cases
                ' are never escaped a second time.
                Case "\"c
                    sb.Append("\\")
                Case """"c, "'"c, "<"c, ">"c, "&"c, ChrW(&H2028), ChrW(&H2029)
                    sb.Append("\u" & AscW(c).ToString("x4"))
                Case Else
                    If AscW(c) < 32 Then
                        sb.Append("\u" & AscW(c).ToString("x4"))
                    Else
                        sb.Append(c)
                    End If
            End Select
        Next
        Return sb.ToString()
    End Function

#End Region

    ''' <summary>
    ''' Asks the item chosen by findNextQuestionToStudy, which is read as currentPos, and returns
    ''' True when the reply is correct. The same result is copied into
    ''' globalAskQuestionGotRightStorage.
    ''' </summary>
    Public Function askAQuestion() As Boolean
        Dim newForm2 As frmAskQuestion
        Dim newForm As frmAskQuestionMultiple

        ' Set before anything else, so the list is marked for saving even when the method returns
        ' early.
        needToSave = True

        findNextQuestionToStudy()


        ' With one item or none, the method returns False without showing any dialog or changing
        ' any counter.
        If questionCount <= 1 Then
            Return False
        End If


        Dim ansQuestion As String
        Dim currentAns As String


        ' Only multiple choice gives choice buttons and only fill-in-the-blank gives a typed
        ' reply; when both flags are set, or neither, the Else branch picks one of the two at
        ' random.
        If (multipleChoice And Not fillInBlank) Then
            ansQuestion = dirtyString(list(currentPos).questionText, False)
            currentAns = dirtyString(list(currentPos).answer, False)

            newForm = New frmAskQuestionMultiple(ansQuestion, currentAns, String.Empty, "0", False)
            newForm.ShowDialog()

            'Record the results.
            currentAns = newForm.Answer


        ElseIf (Not multipleChoice And fillInBlank) Then

            ansQuestion = dirtyString(list(currentPos).questionText, False)

            newForm2 = New frmAskQuestion(ansQuestion, String.Empty, "0", False)

            newForm2.ShowDialog()
            currentAns = newForm2.Answer

        Else 'if both are checked, randomly ask questions

            ' Int(Rnd() * 2) is 0 or 1, so rndNum is 1 or 2 with equal chance.
            Dim rndNum As Short = CType(Int(Rnd() * 2) + 1, Short)

            If rndNum = 1 Then

                ansQuestion = dirtyString(list(currentPos).questionText, False)
                currentAns = dirtyString(list(currentPos).answer, False)

                newForm = New frmAskQuestionMultiple(ansQuestion, currentAns, String.Empty, "0", False)
                newForm.ShowDialog()

                'Record the results.
                currentAns = newForm.Answer

            Else

                ansQuestion = dirtyString(list(currentPos).questionText, False)

                newForm2 = New frmAskQuestion(ansQuestion, String.Empty, "0", False)

                newForm2.ShowDialog()
                currentAns = newForm2.Answer

            End If

        End If

        ' The reply is compared with the item's answer; accentNotRequired is passed through so the
        ' check can ignore accents.
        If isCorrect(currentAns, list(currentPos), accentNotRequired) Then
            'was correct
            askAQuestion = True

            globalAskQuestionGotRightStorage = True

            messageForm = New frmCorrect(findBestTranslation("Correct", Nothing), findBestTranslation("Question", Nothing) & ": " & dirtyString(list(currentPos).questionText, False) & vbCrLf & findBestTranslation("Answer", Nothing) & ": " & dirtyString(list(currentPos).answer, False))
            messageForm.ShowDialog()

            list(currentPos).timesRight += 1
            list(currentPos).streak += 1
        Else
            'incorrect, show both answers
            askAQuestion = False
            globalAskQuestionGotRightStorage = False
            messageForm = New frmCorrect(findBestTranslation("Incorrect", Nothing), findBestTranslation("Question", Nothing) & ": " & dirtyString(list(currentPos).questionText, False) & vbCrLf & findBestTranslation("Answer", Nothing) & ": " & dirtyString(list(currentPos).answer, False) & vbCrLf & findBestTranslation("Your answer: ", Nothing) & currentAns)
            messageForm.ShowDialog()


            ' Caps timesWrong at timesRight + 1. For example, with timesRight = 2, a timesWrong of
            ' 2 rises to 3, but a timesWrong of 3 stays at 3.
            If list(currentPos).timesWrong < (list(currentPos).timesRight + 1) Then
                'only increments times wrong if particular question has not been asked multiple time in a row
                list(currentPos).timesWrong += 1
            End If

            ' Any wrong reply resets the streak to zero, while a right one adds one to both
            ' timesRight and streak.
            list(currentPos).streak = 0
        End If

    End Function


#Region "  Listbox Manipulation Functions"

    ''' <summary>
    ''' Returns True when e equals any of args, compared as Object with late binding. With no args,
    ''' UBound is -1, the loop is skipped, and the result is False.
    ''' </summary>
    Public Function inVariables(ByRef e As Object, ByVal ParamArray args() As Object) As Boolean
        Dim answer As Boolean = False
        Dim timesThrough As Integer
        For timesThrough = 0 To UBound(args)
            If args(timesThrough) = e Then answer = True
        Next

        Return (answer)

    End Function

    ''' <summary>
    ''' Builds three wrong answers for item e. Each call receives the slots filled so far, so later
    ''' picks avoid earlier ones and the correct answer; a slot may still hold "null" if no distinct
    ''' value was found.
    ''' </summary>
    Public Function findDistractors(ByVal e As Integer) As String()

        Dim ts2Find As Integer
        Dim distract(2) As String


        For ts2Find = 0 To 2

            distract(ts2Find) = findDistractor(list(e).answer, distract(0), distract(1), distract(2), e)

        Next

        findDistractors = distract

    End Function

#End Region
    ''' <summary>
    ''' Splits XML text on each closing string tag, so each piece keeps any opening tag and text
    ''' that came before it. For example,
    ''' "&lt;a&gt;&lt;string&gt;x&lt;/string&gt;&lt;string&gt;y&lt;/string&gt;&lt;/a&gt;" gives
    ''' "&lt;a&gt;&lt;string&gt;x", "&lt;string&gt;y" and "&lt;/a&gt;".
    ''' </summary>
    Public Function convertXmlToList(ByVal textString As String) As List(Of String)

        Dim strArray() As String


        Dim textList As New List(Of String)

        'get rid of line feeds in string is going to fuck up the exit loop
        textString = Replace(textString, vbLf, String.Empty)

        strArray = Split(textString, "</string>")

        For Each word In strArray
            textList.Add(word)
        Next

        'clean up left AM in last string
        Try

            ' The piece after the last closing tag is dropped when TrimAM reduces it to empty; any
            ' exception raised by this check is ignored and the list is returned as it is.
            If TrimAM(textList(textList.Count - 1)) = String.Empty Then

                textList.RemoveAt(textList.Count - 1)

            End If

        Catch

        End Try


        Return textList

    End Function

    ''' <summary>
    ''' Returns one wrong answer for ansToFind, differing from dist1 to dist3. "null" marks that no
    ''' distractor was found yet. Because of On Error Resume Next, a failing statement is skipped
    ''' instead of raising an error.
    ''' </summary>
    Public Function findDistractor(Optional ByRef ansToFind As String = Nothing, Optional ByRef dist1 As String = Nothing, Optional ByRef dist2 As String = Nothing, Optional ByRef dist3 As String = Nothing, Optional ByRef bestTranslationForwardIndex As Short = Nothing) As String
        On Error Resume Next

        Dim numberOfLoops As Short

        Dim distractorList() As String ' will be holder for a list of possible translations for the right answer
        findDistractor = "null" 'going to be example "eight"

        If bestTranslationForwardIndex > 0 Then

            ' The item's stored wrong answers are tried first, only when an item index is given
            ' and that item has at least one.
            If list(bestTranslationForwardIndex).getExtraStepCount(extraType.extraWrongAnswer) > 0 Then

                distractorList = list(bestTranslationForwardIndex).getStringList(extraType.extraWrongAnswer)

                ' Keeps drawing while the pick collides or is still "null", up to 15 draws. The
                ' counter is never reset, so the fallback branches below get only the draws left
                ' over.
                Do While (inVariables(findDistractor, dist1, dist2, dist3, ansToFind) And numberOfLoops < 15) Or (findDistractor = "null" And numberOfLoops < 15)
                    findDistractor = distractorList(CType(Int(Rnd() * CType(UBound(distractorList), Long)), Integer))
                    numberOfLoops += 1
                Loop

                ' A pick that still collides is reset to "null", which sends the method into the
                ' fallback branches.
                If inVariables(findDistractor, dist1, dist2, dist3, ansToFind) = True Then findDistractor = "null"

            End If

        End If


        If findDistractor = "null" Then

            ' For a numeric answer, adds 0 to 4 to it; an answer of 10 gives 10 to 14, and 10
            ' itself collides with ansToFind, so it is drawn again.
            If IsNumeric(ansToFind) Then
                'it's going to be only 4 or 5 digits (distance from answer)

                findDistractor = Int(Rnd() * 5) + CType(ansToFind, Double)
                Do While inVariables(findDistractor, dist1, dist2, dist3, ansToFind) = True And numberOfLoops < 15
                    findDistractor = Int(Rnd() * 5) + CType(ansToFind, Double)
                    numberOfLoops += 1
                Loop

            ElseIf UCase(ansToFind) = "YES" Or UCase(ansToFind) = "NO" Then

                ' A yes/no answer gets a fixed word only when dist2 is "Dist"; otherwise the
                ' result stays "null".
                If dist2 = "Dist" Then
                    If UCase(dist1) = "NO" Or dist1 = String.Empty Or dist1 = "Dist" Then
                        findDistractor = "Maybe"
                    Else
                        findDistractor = "Not sure"
                    End If
                Else
                    findDistractor = "null"
                End If

            Else

                ' Int(Rnd() * questionCount) + 1 gives an index from 1 to questionCount, so the
                ' answer of any item, including this one, may be drawn.
                findDistractor = list(Int(Rnd() * questionCount) + 1).answer

                Do While inVariables(findDistractor, dist1, dist2, dist3, ansToFind) = True And numberOfLoops < 15
                    findDistractor = list(Int(Rnd() * questionCount) + 1).answer
                    numberOfLoops += 1
                Loop

                If inVariables(findDistractor, dist1, dist2, dist3, ansToFind) = True Then findDistractor = "null" 'known as "distractor generation error"

            End If

        End If

        Return (findDistractor)


    End Function

    ''' <summary>
    ''' Moves currentPos forward and wraps it; with questionCount = 5, position 5 becomes 1. On an
    ''' empty list currentPos is left unchanged.
    ''' </summary>
    Public Function moveOneQuestionForeward() As Short

        If questionCount > 0 Then


            currentPos += 1


            If currentPos > questionCount Then currentPos = 1

        End If

        moveOneQuestionForeward = CType(currentPos, Short)

    End Function

    ''' <summary>
    ''' Moves currentPos back and wraps it; with questionCount = 5, position 1 becomes 5. On an
    ''' empty list currentPos is left unchanged.
    ''' </summary>
    Public Function moveOneQuestionBack() As Short

        If questionCount > 0 Then

            currentPos -= 1


            If currentPos < 1 Then currentPos = questionCount

        End If

        moveOneQuestionBack = CType(currentPos, Short)

    End Function

End Module
