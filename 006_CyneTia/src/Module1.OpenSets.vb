Imports System.Text
Imports System.IO
Imports System.Xml
Imports CyneTia.JC.[Global]

Partial Module Module1

    ''' <summary>
    ''' This function ensures that the string ends with a ? and does a case sensitive insertion
    ''' </summary>
    ''' <param name="e">string to be convertet to a question (ends with ? and case sensisive")</param>
    ''' <returns>returns a sentence case string ending with ?</returns>
    Public Function convertToQuestion(ByRef e As String) As String

        ' A question mark anywhere in the text counts, so "what? no" is left unchanged. Because e
        ' is ByRef, the caller's variable is changed too.
        If InStr(e, "?") <= 0 Then
            e &= "?"
            ' One space before the added mark is removed, so "what is it " becomes "What is it?".
            e = Replace(e, " ?", "?")
        End If

        e = SentenceCase(e)

        Return e
    End Function

    ''' <summary>
    ''' Function to convert to proper case without using VBs buildin
    ''' function.
    ''' </summary>
    ''' <param name="e">string to be converted to proper case</param>
    ''' <returns>converted string</returns>
    Public Function ProperCase(e As String) As String
        Dim Letter As String
        Dim x As Short
        Dim intCount As Integer
        Dim FirstLetter As Boolean

        ' Lowercasing first means only the first letter of each run of a to z becomes uppercase.
        ' Any other character, digits and apostrophes included, starts a new run. "o'neil-smith"
        ' gives "O'Neil-Smith", and "3rd" gives "3Rd".
        e = LCase(e)

        intCount = Len(e)

        FirstLetter = True

        'get each letter in turn
        For x = 1 To intCount

            Letter = Mid$(e, x, 1)

            'if first letter needed uppercase
            If Letter >= "a" And Letter <= "z" Then

                'if it is first letter of string
                If FirstLetter Then
                    'make letter uppercase
                    Mid$(e, x, 1) = UCase(Letter)

                    'no longer first letter
                    FirstLetter = False
                End If
            Else
                'is letter a space or other non-letter
                FirstLetter = True
            End If
        Next

        Return e
    End Function

    ''' <summary>
    ''' Only the first character changes, and an empty string comes back empty.
    ''' </summary>
    Public Function SentenceCase(ByRef e As String) As String
        Return (UCase(Left(e, 1))) & Mid(e, 2)
    End Function

    Public Sub openUnicode(e As String)
        'Here we used our main external xml field to open. But we secured our reading of files here in case someone had created the files manually and are not unicode or the files are just too old
        On Error Resume Next
        Dim result As Boolean = False

        result = openUnicodeUTF16(e) 'here we try to gen some files (Unicode utf16 hopefully)
        Application.DoEvents()

        If result = False Then
            result = openUnicodeUTF8(e) 'here we try to gen some files (Unicode utf8 hopefully)
        End If
        Application.DoEvents()

        If result = False Then
            'here we might have had an issue. Like the file is a readertext 1.2 or even older, so we manually open and parse this file after instruction.
            openUnicodeOldManually(e)
        End If
    End Sub

    ''' <summary>
    ''' Primary open routine for unicode UTF-16
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    Public Function openUnicodeUTF16(e As String) As Boolean
        Dim xmlContent As New XmlDocument
        ' No resolver means external DTDs and entities in the deck file are not fetched.
        xmlContent.XmlResolver = Nothing
        ' The message does not stop the method. With no file, Load below throws, and openUnicode
        ' then moves on to the next format.
        If Not (File.Exists(e)) Then
            MsgBox("No data has been set.") 'vel, her burde der være sket en eller anden form for fejlhåndtering
        End If

        ' Code page 1201 is big-endian UTF-16. This StreamReader constructor still follows a byte
        ' order mark when the file has one.
        Using reader As New StreamReader(e, System.Text.Encoding.GetEncoding(1201))
            xmlContent.Load(reader) 'Her leder vi at tags som indeholder det vi har brug for
        End Using

        ' Without a studyDeck element this is Nothing, and the loop below throws.
        Dim tempStudyDeck As XmlNode = xmlContent.GetElementsByTagName("studyDeck")(0)
        Dim childnode As XmlNode
        Dim tempQuestion As question
        If xmlContent.ChildNodes.Count > 0 Then
            For Each childnode In tempStudyDeck.ChildNodes
                tempQuestion = New question
                If childnode.Name = "studyQuestion" Then
                    For Each tempNode As XmlNode In childnode.ChildNodes
                        Dim name As String = tempNode.Name
                        If name = "axQ" Then
                            tempQuestion.questionText = tempNode.InnerText
                        ElseIf name = "answer" Then
                            tempQuestion.answer = tempNode.InnerText
                        ElseIf name = "timesRight" Then
                            tempQuestion.timesRight = tempNode.InnerText
                        ElseIf name = "timesWrong" Then
                            tempQuestion.timesWrong = tempNode.InnerText
                        ElseIf name = "extraWrongAnswer" Then
                            tempQuestion.extraSteps.Add(New extraStep(tempNode.InnerText, extraType.extraWrongAnswer))
                        ElseIf name = "extraCorrectAnswer" Then
                            tempQuestion.extraSteps.Add(New extraStep(tempNode.InnerText, extraType.extraCorrectAnswer))
                        ElseIf name = "extraStep" Then
                            tempQuestion.extraSteps.Add(New extraStep(tempNode.InnerText, extraType.extraStep))
                        End If
                    Next
                    addQuestion(tempQuestion, False)
                End If
                If childnode.Name = "studyNotes" Then 'Reading XML data
                    For Each tempNode As XmlNode In childnode.ChildNodes
                        Dim name As String = tempNode.Name
                        If name = "studyNotesXML" Then
                            studyNotes = tempNode.InnerText
                            frmNotes.loadNotes()
                        End If
                    Next
                End If
            Next
        End If

        Dim openSuccess As Boolean
        ' A loaded document always has a root element, so True here means Load and the loop both
        ' finished.
        If xmlContent.ChildNodes.Count > 0 Then
            openSuccess = True
        Else
            openSuccess = False
        End If
        Return openSuccess

    End Function

    ''' <summary>
    ''' Primary open routine for XML UTF-8
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    Public Function openUnicodeUTF8(e As String) As Boolean
        Dim xmlContent As New XmlDocument
        xmlContent.XmlResolver = Nothing
        If Not (File.Exists(e)) Then
            MsgBox("No data has been set.") 'vel, her burde der være sket en eller anden form for fejlhåndtering
        End If

        ' This reader takes only studyQuestion entries and does not read studyNotes.
        Using reader As New StreamReader(e, System.Text.Encoding.GetEncoding(65001))
            xmlContent.Load(reader) 'Her leder vi at tags som indeholder det vi har brug for
        End Using

        Dim tempStudyDeck As XmlNode = xmlContent.GetElementsByTagName("studyDeck")(0)
        Dim childnode As XmlNode
        Dim tempQuestion As question
        If xmlContent.ChildNodes.Count > 0 Then
            For Each childnode In tempStudyDeck.ChildNodes
                tempQuestion = New question
                If childnode.Name = "studyQuestion" Then
                    For Each tempNode As XmlNode In childnode.ChildNodes
                        Dim name As String = tempNode.Name
                        If name = "axQ" Then
                            tempQuestion.questionText = tempNode.InnerText
                        ElseIf name = "answer" Then
                            tempQuestion.answer = tempNode.InnerText
                        ElseIf name = "timesRight" Then
                            tempQuestion.timesRight = tempNode.InnerText
                        ElseIf name = "timesWrong" Then
                            tempQuestion.timesWrong = tempNode.InnerText
                        ElseIf name = "extraWrongAnswer" Then
                            tempQuestion.extraSteps.Add(New extraStep(tempNode.InnerText, extraType.extraWrongAnswer))
                        ElseIf name = "extraCorrectAnswer" Then
                            tempQuestion.extraSteps.Add(New extraStep(tempNode.InnerText, extraType.extraCorrectAnswer))
                        ElseIf name = "extraStep" Then
                            tempQuestion.extraSteps.Add(New extraStep(tempNode.InnerText, extraType.extraStep))
                        End If
                    Next

                    addQuestion(tempQuestion, False)
                End If
            Next
        End If

        Dim openSuccess As Boolean
        If xmlContent.ChildNodes.Count > 0 Then
            openSuccess = True
        Else
            openSuccess = False
        End If
        Return openSuccess

    End Function

    ''' <summary>
    ''' This will open an generate file with the old "RTE" instructions
    ''' </summary>
    ''' <param name="e">path to the file (string)</param>
    Public Sub openUnicodeOldManually(e As String)
        ' Any failing step is skipped and the loop goes on. list must already be sized for every
        ' entry, since it is written by index.
        On Error Resume Next
        Dim fileName As String = e
        Dim i As Long
        Dim listLength As Long
        Dim j As Long
        Dim content As String
        Dim openFile As String = String.Empty
        Dim pos As Integer
        Dim searchString As String
        Dim posStart As Integer
        Dim posNext As Integer
        Dim tempString As String
        Dim listString As String
        Dim tempList As List(Of String)
        Dim stepText As String
        Dim tempstep As extraStep

        content = GetFileContents(fileName, openFile) 'read the filecontent entirely from the disc and store it in "content".

        openFile = "<axQ>" 'find first question
        searchString = "</studyDeck>" 'search for end
        posStart = 0
        pos = 0
        listLength = extractText(content, openFile, searchString, posStart, pos) 'when the first statement is found and the end of the string it gets extractet into 4 int's back in the while statement

        searchString = "</axQ>"
        openFile = "<answer>"
        pos = 0 'when the first statement is found and the end of the string it gets extractet into 4 int's back in the while statement
        posStart = 0
        i = extractText(content, searchString, openFile, pos, posStart)

        Dim stop1 As Boolean

        pos = 0
        While stop1 = False

            j += 1

            searchString = "<answer>" 'first we find the answer -> position start and end gets saved back to earlyer defined variables. therefore we need to declare them "in"
            openFile = "</answer>" 'the next element. declared "out" since this is the value we want to look for
            posStart = pos
            posNext = posStart
            extractText(content, searchString, openFile, posStart, posNext) 'NOW we know the position that we need to start looking for the axQ. "posStart" works as outputed var and inputed var.
            pos = posNext
            If posStart > pos Then
                pos = posStart
                list(j).questionText = extractText(content, searchString, openFile, posStart, pos)
                pos = posStart

                searchString = "<timesRight>"
                openFile = "</timesRight>"
                list(j).answer = extractText(content, searchString, openFile, posStart, pos)
                pos = posStart + 0

                searchString = "<timesWrong>"
                openFile = "</timesWrong>"
                list(j).timesRight = extractText(content, searchString, openFile, posStart, pos)
                pos = posStart + 0

                searchString = "</timesWrong>"
                openFile = "<axq>"
                list(j).timesWrong = extractText(content, searchString, openFile, posStart, pos)
                pos = posStart + 0

                posNext = InStr(posStart, content, "<answer>")

                Dim extraPos As Long
                extraPos = InStr(posStart, content, "<extra>")

                If extraPos < posNext Then

                    searchString = "<extra>"
                    openFile = "</extra>"
                    tempString = extractText(content, searchString, openFile, posStart, pos)
                    pos = posStart + 0
                    listString = tempString
                    question.getListFromXML(listString)

                    If TrimAM(listString) <> String.Empty Then

                        tempList = convertXmlToList(listString)
                        For Each stepText In tempList

                            tempstep = New extraStep
                            ' Every item in an extra block is stored as a wrong answer.
                            tempstep.extraType = extraType.extraWrongAnswer
                            tempstep.text = TrimAM(stepText)
                            list(j).extraSteps.Add(tempstep)

                        Next

                    End If

                End If

                pos = posStart + 0
            Else
                stop1 = True
            End If
        End While

        ' j was incremented once more for the pass that found no further entry.
        j -= 1
        If j <> listLength Then
            MsgBox("Question was not loaded correctly at loading.Questions not read correctly:  " & listLength & " Questions found:  " & j)
        End If

        questionCount = j

    End Sub


    Public Sub loadFile(ByRef e As String)
        Dim I As Integer

        Dim temp1 As String
        Dim temp2 As String
        Dim tempString As String
        Dim tempShort As Short
        Dim tempTimesRight As String
        Dim tempTimesWrong As String

        Dim fileNumbers() As Integer

        Try
            FileOpen(1, e, OpenMode.Input)
            temp1 = String.Empty
            temp2 = String.Empty
            tempTimesRight = String.Empty
            tempTimesWrong = String.Empty
            tempString = String.Empty

            Input(1, tempString) 'read amount of questions

            ' The first field of the file is the question count. Entries follow as a question
            ' line, an answer line and two fields for right and wrong.
            questionCount = Val(tempString) 'make the string into short again

            For I = 1 To questionCount 'start over and go though the whole data
                ' tempShort holds the entry being read, so after a failure tempShort - 1 entries
                ' are complete.
                tempShort = tempShort + 1 'security, this is the position first read
                temp1 = LineInput(1) 'first line is always the question

                temp2 = LineInput(1) 'second line is always the answer data


                Input(1, tempTimesRight) 'first step of the answer "right" tag
                Input(1, tempTimesWrong) 'after right comes wrong tag

                cleanString(temp1) 'When this application ran lineInput(1) would imput a chr(13) before first letter of the line (chr(10)?) For this reason we need to clean the first line
                cleanString(temp2) 'the same as the rule on the line above has to be fixed here

                list(I).questionText = temp1 'update arrays
                list(I).answer = temp2
                list(I).timesRight = tempTimesRight
                list(I).timesWrong = tempTimesWrong

            Next
            ReDim fileNumbers(0)
            fileNumbers(0) = 1

            ' Closes file number 1, the one opened above.
            FileClose(fileNumbers)

            If questionCount >= 1 Then
                StudyForm.txtQuestion.Text = list(1).questionText
                currentPos = 1

            End If

            frmViewAll.refreshViewAll()
            frmViewAll.Show()

        Catch ex As Exception
            If questionCount > 0 Then questionCount = tempShort - 1
            ReDim fileNumbers(0)
            fileNumbers(0) = 1

            FileClose(fileNumbers)
            frmViewAll.refreshViewAll()
            Dim noError As Integer
            ' Inside a Catch, Err is set from the exception, so the message shows for any failure.
            ' noError is 0.
            If Err.Number <> noError Then MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Puts question at placedIn and fills the other slots up to answerPlacedIn with distinct
    ''' random question numbers. answerPlacedIn must not exceed questionCount, or no unused number
    ''' is left and the loop never ends.
    ''' </summary>
    Public Sub schuffleDeckWithAns(ByRef listArray() As Integer, ByRef placedIn As Integer, Optional ByRef question As Integer = Nothing, Optional ByRef answerPlacedIn As Integer = Nothing)
        Dim I As Long
        Dim J As Short
        Dim K As Long
        Dim QuestionBoolean As Boolean


        listArray(placedIn) = question


        For I = 1 To answerPlacedIn
            If I = placedIn Then Continue For
            Do
                QuestionBoolean = True
                J = Int(Rnd() * questionCount) + 1
                For K = 1 To answerPlacedIn
                    If J = listArray(K) Then QuestionBoolean = False

                Next

                listArray(I) = J
            Loop Until QuestionBoolean
        Next

    End Sub

    ''' <summary>
    ''' Fills slots 1 to questionCount with each question number exactly once by drawing and
    ''' retrying. Every slot in that range must hold a value outside 1 to questionCount before the
    ''' call, or a number already present can never be drawn and the loop never ends.
    ''' </summary>
    Public Sub schuffleDeck(ByRef listArray() As Integer)
        Dim I
        Dim myTempBool As Boolean
        Dim tempInt As Short
        Dim K

        For I = 1 To questionCount

            Do
                myTempBool = True
                tempInt = Int(Rnd() * questionCount) + 1


                For K = 1 To questionCount
                    If tempInt = listArray(K) Then myTempBool = False
                Next

                ' A rejected draw is also written here, but the next draw replaces it before the
                ' slot is used.
                listArray(I) = tempInt
            Loop Until myTempBool = True

        Next

    End Sub


    'Converts a number into the letter code. EX: convertToLetterString(1) = "A"
    Public Function convertToLetterString(ByVal e As Short) As String
        Dim tempString As String
        Dim tempInt As Integer
        Dim tempInt2 As Integer
        If e <= 26 Then
            tempString = Chr(e + 96)
        Else

            ' Labels are base 26 with no zero digit, so an exact multiple of 26 borrows from the
            ' first letter. 27 gives "AA", 52 gives tempInt 1 and 26, "AZ", and 53 gives "BA". Two
            ' letters reach 702, "ZZ".
            tempInt = e \ 26

            If Int(e Mod 26) = 0 Then
                tempInt = tempInt - 1
                tempInt2 = 26
            Else
                tempInt2 = Int(e Mod 26)
            End If

            tempString = Chr(tempInt + 96) & Chr(tempInt2 + 96)
        End If

        Return tempString.ToUpper
    End Function

    'This functions compares two strings and returns a percentage of how much the strings diverge.
    Public Function stringDiffrence(ByVal e As String, ByRef myAnswer As String) As Short
        Dim theLength As Short
        Dim x As Short
        Dim I
        theLength = Len(myAnswer)
        If Len(e) > theLength Then theLength = Len(e)


        For I = 1 To theLength
            If letterInWindow(myAnswer, Mid(e, I, 1), I) Then x = x + 1
        Next


        ' Two empty strings return -1 instead of dividing by zero below.
        If theLength = 0 Then Return -1

        ' The result is the percentage of positions that did not match, so 0 means alike. For "ab"
        ' against answer "abc" the length is 3, x is 2, and (1/3)*100 is stored as 33.
        stringDiffrence = ((theLength - x) / theLength) * 100


    End Function

    ''' <summary>
    ''' The letter counts as matched if it occurs anywhere in a four-character window of the answer,
    ''' starting one place before its own position. This allows one character of shift left or two
    ''' right.
    ''' </summary>
    Private Function letterInWindow(ByRef answer As String, ByRef letter As String, iVal As Short) As Boolean
        Dim test As Boolean = False
        ' Positions past the end of the shorter string come in as empty and are matched only
        ' against a literal "*". An empty letter would otherwise match through InStr.
        If letter = String.Empty Then letter = "*"
        ' Position 1 is moved to 2 so the window starts at 1, because Mid rejects a start of 0.
        If iVal = 1 Then iVal = iVal + 1
        Dim s As String
        s = Mid(answer, iVal - 1, 4)
        If InStr(s, letter) Then
            test = True
        End If
        Return test
    End Function

    ''' <summary>
    ''' simply creates an header for a html/ htm file
    ''' </summary>
    Public Sub webTestTopHTML()
        PrintLine(1, "<!DOCTYPE html>")
        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<link href=""bootstrap.min.css"" rel=""stylesheet""></link>")
        PrintLine(1, "<title>" & "Study Notes" & "</title>")
        PrintLine(1, "<meta charset=""utf-8"" />")
        PrintLine(1, "<meta name=""viewport"" content=""width=device-width, initial-scale=1.0"">")
        PrintLine(1, "<style>")
        PrintLine(1, "</style>")
        PrintLine(1, "</head>")
        PrintLine(1, "")
        PrintLine(1, "<script src=""https://code.jquery.com/jquery-2.1.4.min.js""></script>")
        PrintLine(1, "<!-- Latest compiled and minified CSS -->")
        PrintLine(1, "<link rel=""stylesheet"" href=""https://maxcdn.bootstrapcdn.com/bootstrap/3.3.6/css/bootstrap.min.css"" integrity=""sha384-1q8mTJOASx8j1Au+a5WDVnPi2lkFfwwEAa8hDDdjZlpLegxhjVME1fgjWPGmkzs7"" crossorigin=""anonymous"">")
        PrintLine(1, "<!-- Latest compiled and minified JS-->")
        PrintLine(1, "<script src=""https://maxcdn.bootstrapcdn.com/bootstrap/3.3.6/js/bootstrap.min.js"" integrity=""sha384-0mSbJDEHialfmuBBQP6A4Qrprq5OVfW37PRR3j5ELqxss1yVqOtnepnHVP9aJ7xS"" crossorigin=""anonymous""></script>")
        PrintLine(1, "")
        PrintLine(1, "<!-- jQuery library -->")
        PrintLine(1, "<script src=""https://ajax.googleapis.com/ajax/libs/jquery/2.1.3/jquery.min.js""></script>")
        PrintLine(1, "")
        PrintLine(1, "<body>")
        PrintLine(1, "<div class=""contaner"">")
        PrintLine(1, "<h2>" & "Study notes" & "</h2>")

    End Sub


End Module
