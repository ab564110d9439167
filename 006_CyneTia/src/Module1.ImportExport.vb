' Moves the question list in and out of text files and normalizes text on the way. The exports
' walk list(1) through list(questionCount), replacing the field-wrapping token inside each text
' before writing. The imports split file text into fields, map that replacement token back, and
' pass each question/answer pair to addQuestion, so they depend on shared module state such as
' list, questionCount and needToSave. dirtyString and cleanString apply opposite token
' substitutions. cleanString and cleanHTML both start with TrimAM to strip boundary characters,
' and SaveTextToFile and GetFileContents are the shared write and read helpers.
Imports System.IO

Partial Module Module1

    Public Sub exportCSV(ByVal fileName As String)
        ' File number 1 is hard-coded, and the FileClose() with no arguments at the end closes
        ' every open file, not just this one.
        FileOpen(1, fileName, OpenMode.Output)

        ' list is read as 1-based with questionCount entries, so a questionCount of 0 produces an
        ' empty file.
        For count As Long = 1 To questionCount
            ' Each occurrence of the wrapping token inside the text is replaced first, so inside a
            ' field that token is only ever written by the line below.
            Dim tempQuestion As String = Replace(list(count).questionText, c.ar(-1384866241), c.ar(-1384866260))
            Dim tempAnswer As String = Replace(list(count).answer, c.ar(-1384866241), c.ar(-1384866260))
            PrintLine(1, c.ar(-1384866241) & tempQuestion & c.ar(-1384885543) & tempAnswer & c.ar(-1384866241))
        Next count

        FileClose()
    End Sub

    Public Sub exportUnicodeTabTXT(ByVal fileName As String)
        Dim fileContent As String = String.Empty

        ' The whole file is built in memory and written in one call, so nothing is written if
        ' saving fails partway.
        For count As Long = 1 To questionCount
            Dim tempQuestion As String = Replace(dirtyString(list(count).questionText), c.ar(-1384866241), c.ar(-1384866260))
            Dim tempAnswer As String = Replace(dirtyString(list(count).answer), c.ar(-1384866241), c.ar(-1384866260))
            ' Each pair becomes one record: question, the c.ar(-1384866233) separator, answer,
            ' then the c.ar(-1384862106) terminator. The wrapping-token replacement runs after
            ' dirtyString, so it also covers tokens that dirtyString itself produced.
            fileContent = fileContent & tempQuestion & c.ar(-1384866233) & tempAnswer & c.ar(-1384862106)
        Next count

        If Not SaveTextToFile(fileContent, fileName) Then
            MsgBox("The file could not be saved: " & fileName)
        End If
    End Sub

    ''' <summary>
    ''' text is only copied into temp, so the caller's variable is not changed even though it is
    ''' passed ByRef. With minimal set, the first five substitutions are skipped and only the last
    ''' three run.
    ''' </summary>
    Public Function dirtyString(ByRef text As String, Optional ByRef minimal As Boolean = False) As String
        Dim temp As String = text

        If Not minimal Then
            temp = Replace(temp, c.ar(-1384884515), c.ar(-1384862106))
            temp = Replace(temp, c.ar(-1384885533), c.ar(-1384885522))
            temp = Replace(temp, c.ar(-1384885514), c.ar(-1384866241))

            temp = Replace(temp, c.ar(-1384885755), c.ar(-1384862106))
            temp = Replace(temp, c.ar(-1384885743), c.ar(-1384862106))
        End If
        ' These three substitutions run whatever minimal is set to. cleanString applies each of
        ' them in reverse.
        temp = Replace(temp, c.ar(-1384885736), c.ar(-1384863476))
        temp = Replace(temp, c.ar(-1384885723), c.ar(-1384878156))


        temp = Replace(temp, c.ar(-1384885714), c.ar(-1384885702))
        Return temp
    End Function

    Public Function cleanString(ByRef text As String) As String
        Dim temp As String = text

        ' TrimAM is given the local copy, so the caller's string is not trimmed.
        temp = TrimAM(temp)
        ' This token is removed entirely before the reverse mappings run, so no mapping below can
        ' create it or act on it.
        temp = Replace(temp, c.ar(-1384885694), String.Empty)
        temp = Replace(temp, c.ar(-1384885702), c.ar(-1384885714))
        temp = Replace(temp, c.ar(-1384863476), c.ar(-1384885736))
        temp = Replace(temp, c.ar(-1384878156), c.ar(-1384885723))
        temp = Replace(temp, c.ar(-1384885522), c.ar(-1384885533))
        temp = Replace(temp, c.ar(-1384866241), c.ar(-1384885514))


        ' The terminator token and the boundary tokens that TrimAM strips are all collapsed to
        ' c.ar(-1384885755). Once TrimAM has removed them from the ends, they survive only inside
        ' the text, where they become that single token.
        temp = Replace(temp, c.ar(-1384862106), c.ar(-1384885755))
        temp = Replace(temp, c.ar(-1384885679), c.ar(-1384885755))
        temp = Replace(temp, c.ar(-1384885671), c.ar(-1384885755))
        temp = Replace(temp, c.ar(-1384885663), c.ar(-1384885755))
        temp = Replace(temp, c.ar(-1384885655), c.ar(-1384885755))
        temp = Replace(temp, c.ar(-1384885647), c.ar(-1384885755))
        temp = Replace(temp, c.ar(-1384885655), c.ar(-1384885755))

        Return temp
    End Function

    Public Function cleanHTML(ByRef text As String) As String
        Dim temp As String = text

        temp = TrimAM(temp)
        ' This step uses String.Replace, which is always case-sensitive. The other steps use VB
        ' Replace, whose default compare mode is binary.
        temp = temp.Replace(c.ar(-1384885639), c.ar(-1384866241))
        temp = Replace(temp, c.ar(-1384885522), c.ar(-1384885368))
        temp = Replace(temp, c.ar(-1384885679), c.ar(-1384884515))

        temp = Replace(temp, c.ar(-1384885671), c.ar(-1384884515))
        temp = Replace(temp, c.ar(-1384885663), c.ar(-1384884515))
        temp = Replace(temp, c.ar(-1384885655), c.ar(-1384884515))
        temp = Replace(temp, c.ar(-1384885647), c.ar(-1384884515))
        temp = Replace(temp, c.ar(-1384885655), c.ar(-1384884515))


        ' Every replacement target here appears only on the right-hand side. Later steps never
        ' produce a token that an earlier step searches for, so the order of these lines does not
        ' change the result.
        temp = Replace(temp, c.ar(-1384885360), c.ar(-1384885368))
        temp = Replace(temp, c.ar(-1384880241), c.ar(-1384880997))
        temp = Replace(temp, c.ar(-1384880161), c.ar(-1384880989))
        temp = Replace(temp, c.ar(-1384880241), c.ar(-1384880997))
        temp = Replace(temp, c.ar(-1384880161), c.ar(-1384880989))

        temp = Replace(temp, c.ar(-1384885714), c.ar(-1384885702))
        temp = Replace(temp, c.ar(-1384885349), c.ar(-1384872371))
        temp = Replace(temp, c.ar(-1384885338), c.ar(-1384872371))
        temp = Replace(temp, c.ar(-1384885326), c.ar(-1384880989))
        temp = Replace(temp, c.ar(-1384885316), c.ar(-1384880989))

        Return temp
    End Function

    ''' <summary>
    ''' text is ByRef, so a caller passing its own variable also sees it trimmed. Leading tokens are
    ''' removed first, and trailing ones only once the first character no longer matches.
    ''' </summary>
    Public Function TrimAM(ByRef text As String) As String
        Dim tempLeft As String
        Dim tempRight As String

        If Len(text) > 0 Then
            tempLeft = Left(text, 1)
            tempRight = Right(text, 1)

            ' For a two-character string made only of set members, both go from the left and text
            ' becomes empty. tempLeft is then "", but tempRight still holds the old last
            ' character.
            Do
                If tempLeft = c.ar(-1384866233) Or tempLeft = c.ar(-1384872371) Or tempLeft = c.ar(-1384862106) Or tempLeft = c.ar(-1384885663) Or tempLeft = c.ar(-1384885671) Or tempLeft = c.ar(-1384885679) Or tempLeft = c.ar(-1384885647) Or tempLeft = c.ar(-1384885655) Then
                    text = Mid(text, 2)
                    tempLeft = Left(text, 1)

                ElseIf tempRight = c.ar(-1384866233) Or tempRight = c.ar(-1384872371) Or tempRight = c.ar(-1384862106) Or tempRight = c.ar(-1384885663) Or tempRight = c.ar(-1384885671) Or tempRight = c.ar(-1384885679) Or tempRight = c.ar(-1384885647) Or tempRight = c.ar(-1384885655) Then
                    ' That stale tempRight still matches, so this length check is what ends the
                    ' loop instead of calling Left with a length of -1.
                    If Len(text) = 0 Then Exit Do
                    text = Left(text, Len(text) - 1)
                    tempRight = Right(text, 1)
                Else
                    Exit Do


                End If
            Loop
        End If

        Return text
    End Function

    Public Function TrimEX(ByVal text As String) As String
        ' String.Trim with a character array removes any mix of these characters from both ends
        ' only; interior characters are left alone.
        Return text.Trim({" "c, ControlChars.Tab, Chr(13), ControlChars.Cr, ControlChars.Lf, ControlChars.VerticalTab, Chr(23), ControlChars.NullChar})
    End Function

    Public Function StripTags(ByVal text As String) As String
        ' Every match of the pattern is removed, not just the first.
        Return System.Text.RegularExpressions.Regex.Replace(text, c.ar(-1384885306), String.Empty)
    End Function

    Public Function removeQuotes(ByRef text As String) As String
        ' Every occurrence is removed; the ByRef argument itself is not changed, because
        ' String.Replace returns a new string.
        Return text.Replace(c.ar(-1384866241), String.Empty)
    End Function

    Public Function StripPipes(ByVal text As String) As String
        Dim oRegex As System.Text.RegularExpressions.Regex
        Dim strResults = String.Empty
        oRegex = New System.Text.RegularExpressions.Regex(c.ar(-1384885294))

        ' VB string comparison treats Nothing as equal to "", so both empty and Nothing input
        ' return String.Empty without the regex running.
        If text <> String.Empty Then
            strResults = oRegex.Replace(text, c.ar(-1384872371))
        End If

        Return strResults
    End Function

    Public Sub importTabDelimited(ByVal fileName As String)
        If System.IO.File.Exists(fileName) Then
            Dim sourceData As String = My.Computer.FileSystem.ReadAllText(fileName)
            ' Only one trailing terminator is removed, so the last record does not add an empty
            ' field.
            If sourceData.EndsWith(c.ar(-1384862106)) Then sourceData = sourceData.Substring(0, sourceData.Length - c.ar(-1384862106).Length)
            Dim importedData() As String = {}
            Dim indx As Integer = 0
            Dim notquoted, quoted As String

            While sourceData <> String.Empty
                notquoted = String.Empty
                quoted = String.Empty
                If sourceData.Contains(c.ar(-1384866241)) Then
                    ' Text before the next ControlChars.Quote is the unquoted run of fields.
                    notquoted = sourceData.Substring(0, sourceData.IndexOf(ControlChars.Quote))
                    sourceData = sourceData.Substring(notquoted.Length)

                    ' The search starts at index 1, skipping the opening quote. If there is no
                    ' closing quote, the field runs to the end of the data.
                    Dim closeIndx As Integer = sourceData.IndexOf(ControlChars.Quote, 1)
                    If closeIndx < 0 Then closeIndx = sourceData.Length
                    quoted = sourceData.Substring(1, closeIndx - 1)
                    ' This skips the quoted text plus three characters: both quotes and the
                    ' separator after them. For the remainder "xy" & Tab & "z", closeIndx is 3,
                    ' quoted is xy, and Substring(5) leaves "z".
                    sourceData = sourceData.Substring(Math.Min(quoted.Length + 3, sourceData.Length))
                Else
                    notquoted = sourceData
                    sourceData = sourceData.Substring(notquoted.Length)
                End If

                ' The unquoted run normally ends with a separator before the quote, so its last
                ' part is an empty slot. For example, "q1" & Tab splits into {"q1", ""}.
                Dim parts() As String = notquoted.Split(New String() {ControlChars.Tab, c.ar(-1384862106)}, StringSplitOptions.None)
                indx = importedData.Length
                ' The new upper bound is old length + parts.Length - 1, so the array grows by
                ' exactly parts.Length and the Array.Copy appends all parts.
                ReDim Preserve importedData(indx + parts.GetUpperBound(0))
                Array.Copy(parts, 0, importedData, indx, parts.Length)

                If quoted <> String.Empty Then
                    ' The quoted field fills the empty slot left by the trailing separator. An
                    ' empty quoted field leaves the slot as "", which has the same effect.
                    importedData(importedData.GetUpperBound(0)) = quoted
                End If
            End While

            ' Fields are paired as question then answer. An odd leftover field is reported and
            ' dropped.
            If importedData.Length Mod 2 <> 0 Then
                MsgBox(c.ar(-1384885275))
                ReDim Preserve importedData(importedData.GetUpperBound(0) - 1)
            End If

            For count = 0 To importedData.GetUpperBound(0) Step 2
                addQuestion(importedData(count), importedData(count + 1), 0, 0, Nothing, True)
            Next
        Else
            MsgBox(c.ar(-1384885434) & fileName & c.ar(-1384885402))
        End If
    End Sub

    Public Sub importTabDelimited_old(ByVal fileName As String)
        Dim FullPath As String
        Dim tempString() As String

        Dim count As Long
        Dim tracker As Long

        Dim line As String
        Dim isInString As Boolean
        Dim lineCount As Integer
        Dim arrPath() As String
        Dim item As Object
        Dim endPoint As Long

        ' The list is marked as changed before reading, even if no lines end up imported.
        needToSave = True

        FullPath = fileName

        line = GetFileContents(FullPath)

        arrPath = Split(line, c.ar(-1384862106))

        For Each item In arrPath
            Try

                lineCount += 1
                line = item

                line = Replace(line, c.ar(-1384866260), c.ar(-1384866249))

                If Not line Is Nothing Then
                    endPoint = line.Length() - 1

                    For count = 0 To endPoint

                        ' isInString is declared outside the line loop, so a wrapper left open at
                        ' the end of one line carries into the next.
                        If line.Substring(count, 1) = c.ar(-1384866241) Then
                            If Not isInString Then
                                isInString = True
                            Else
                                isInString = False
                            End If
                        End If

                        If isInString And line.Substring(count, 1) = c.ar(-1384866233) Then
                            ' VB Replace with a start position returns only the text from that
                            ' position, with one replacement. Adding back the first count
                            ' characters rebuilds the whole line with only this separator hidden.
                            line = line.Substring(0, count) & Replace(line, c.ar(-1384866233), c.ar(-1384866225), count + 1, 1)
                        End If
                    Next

                    line = Replace(line, c.ar(-1384866241), String.Empty)


                    tempString = Split(line, c.ar(-1384866233))
                    ' Lines with fewer than two fields, such as blank lines, are skipped. Any
                    ' exception inside the Try is swallowed, so a bad line is simply passed over.
                    If tempString.Length >= 2 Then

                        tempString(0) = Replace(tempString(0), c.ar(-1384866249), c.ar(-1384866241))
                        tempString(0) = Replace(tempString(0), c.ar(-1384866225), c.ar(-1384866233))

                        tempString(1) = Replace(tempString(1), c.ar(-1384866249), c.ar(-1384866241))
                        tempString(1) = Replace(tempString(1), c.ar(-1384866225), c.ar(-1384866233))

                        addQuestion(tempString(0), tempString(1), 0, 0, Nothing, True)
                    End If
                End If
            Catch

            End Try
        Next
        If questionCount >= 1 Then
            findNextQuestionToStudy()
        End If

        ' PerformClick runs the menu item's Click handler as if the user had chosen it.
        frmStudy.mnuViewAll.PerformClick()
    End Sub

    Public Sub importCSV(ByRef fileName As Object)
        Dim FullPath As Object
        Dim tempString() As String

        Dim count As Object
        Dim tracker As Object

        Dim filenum As Object = FreeFile()
        Dim line As String
        Dim isInString As Boolean
        Dim lineCount As Integer
        Dim arrPath() As String
        Dim item As Object
        Dim tempQuestion As question
        Dim tempStep As extraStep
        Dim tempExtra As String

        needToSave = True

        FullPath = fileName

        line = My.Computer.FileSystem.ReadAllText(FullPath)

        arrPath = Split(line, c.ar(-1384862106))

        For Each item In arrPath
            Try

                lineCount += 1
                line = item

                line = Replace(line, c.ar(-1384866260), c.ar(-1384866249))

                For count = 1 To CType(Len(line), Object)

                    If Mid(line, count, 1) = c.ar(-1384866241) Then
                        If Not isInString Then
                            isInString = True
                        Else
                            isInString = False
                        End If
                    End If

                    If isInString And Mid(line, count, 1) = c.ar(-1384865910) Then
                        line = Mid(line, 1, count - 1) & Replace(line, c.ar(-1384865910), c.ar(-1384866225), count, 1)
                    End If
                Next

                line = Replace(line, c.ar(-1384866241), String.Empty)

                If Not line Is Nothing Then
                    tempQuestion = New question
                    tempStep = New extraStep
                    ' A line with no separator leaves tempString(1) out of range. The exception is
                    ' caught below and the line is skipped.
                    tempString = Split(line, c.ar(-1384865910))

                    tempString(0) = Replace(tempString(0), c.ar(-1384866249), c.ar(-1384866241))
                    tempString(0) = Replace(tempString(0), c.ar(-1384866225), c.ar(-1384865910))

                    tempString(1) = Replace(tempString(1), c.ar(-1384866249), c.ar(-1384866241))
                    tempString(1) = Replace(tempString(1), c.ar(-1384866225), c.ar(-1384865910))

                    tempExtra = String.Empty

                    ' Only lines with at least six fields carry the four extra answer columns 2–5.
                    If UBound(tempString) >= 5 Then
                        tempString(2) = Replace(tempString(2), c.ar(-1384866249), c.ar(-1384866241))
                        tempString(2) = Replace(tempString(2), c.ar(-1384866225), c.ar(-1384865910))

                        tempString(3) = Replace(tempString(3), c.ar(-1384866249), c.ar(-1384866241))
                        tempString(3) = Replace(tempString(3), c.ar(-1384866225), c.ar(-1384865910))

                        tempString(4) = Replace(tempString(4), c.ar(-1384866249), c.ar(-1384866241))
                        tempString(4) = Replace(tempString(4), c.ar(-1384866225), c.ar(-1384865910))

                        tempString(5) = Replace(tempString(5), c.ar(-1384866249), c.ar(-1384866241))
                        tempString(5) = Replace(tempString(5), c.ar(-1384866225), c.ar(-1384865910))

                        ' Comparing through cleanString means a column that differs from the
                        ' answer only in trimmed boundary characters or mapped tokens is not added
                        ' as a wrong answer.
                        If cleanString(tempString(2)) <> cleanString(tempString(1)) Then
                            tempExtra = tempExtra & c.ar(-1384885391) & cleanString(tempString(2)) & c.ar(-1384886142)
                            tempStep.extraType = extraType.extraWrongAnswer
                            tempStep.text = cleanString(tempString(2))
                            tempQuestion.extraSteps.Add(tempStep)
                        End If

                        If cleanString(tempString(3)) <> cleanString(tempString(1)) Then
                            tempExtra = tempExtra & c.ar(-1384885391) & cleanString(tempString(3)) & c.ar(-1384886142)
                            tempStep.extraType = extraType.extraWrongAnswer
                            tempStep.text = cleanString(tempString(3))
                            tempQuestion.extraSteps.Add(tempStep)
                        End If

                        If cleanString(tempString(4)) <> cleanString(tempString(1)) Then
                            tempExtra = tempExtra & c.ar(-1384885391) & cleanString(tempString(4)) & c.ar(-1384886142)
                            tempStep.extraType = extraType.extraWrongAnswer
                            tempStep.text = cleanString(tempString(4))
                            tempQuestion.extraSteps.Add(tempStep)
                        End If

                        If cleanString(tempString(5)) <> cleanString(tempString(1)) Then
                            tempExtra = tempExtra & c.ar(-1384885391) & cleanString(tempString(5)) & c.ar(-1384886142)
                            tempStep.extraType = extraType.extraWrongAnswer
                            tempStep.text = cleanString(tempString(5))
                            tempQuestion.extraSteps.Add(tempStep)
                        End If


                    End If

                    tempQuestion.questionText = tempString(0)
                    tempQuestion.answer = tempString(1)

                    tempQuestion.timesRight = 0
                    tempQuestion.timesWrong = 0
                    ' The new question has its counters zeroed before being passed to addQuestion.
                    addQuestion(tempQuestion, True)
                End If
            Catch

            End Try
        Next

        ' FileClose() with no arguments closes all open file numbers.
        FileClose()
        If questionCount >= 1 Then
            ' After import, the study form shows the first question and currentPos points at it,
            ' but only if the list is not empty.
            OBVATO.[Global].StudyForm.txtQuestion.Text = list(1).questionText
            currentPos = 1
        End If

        frmViewAll.refreshViewAll()
        frmViewAll.Show()
    End Sub

    Public Function GetFileContents(ByVal filePath As String, Optional ByRef FullPath As String = Nothing) As String
        Dim strContents As String
        Dim objReader As StreamReader
        strContents = String.Empty

        ' On any read error the message is shown and String.Empty is returned, so callers cannot
        ' tell a failed read from an empty file.
        Try
            objReader = New StreamReader(filePath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

        GetFileContents = strContents
    End Function

    Public Function SaveTextToFile(ByVal text As String, ByVal fileName As String, Optional ByVal extra As String = "") As Boolean
        Dim ret As Boolean = False
        Try
            ' The False argument overwrites any existing file. The encoding is looked up by the
            ' name that c.ar(-1384886122) returns.
            Dim sw As StreamWriter = New StreamWriter(fileName, False, System.Text.Encoding.GetEncoding(c.ar(-1384886122)))
            sw.Write(text)
            sw.Close()
            ret = True
        Catch Ex As Exception
            Dim errorMessage As String = Ex.Message
        End Try
        Return ret
    End Function
End Module
