Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Xml

Imports WrappingRadioButton.RadioButtonEx
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO

Imports System.Security.Cryptography
Imports System.Security.Permissions
Imports System.Runtime.Serialization.Formatters.Binary
Imports CyneTia.JC
Imports System.Management
Imports System.Security.Principal
Imports TXTextControl

Partial Module Module1
    ''' <summary>
    ''' The extension of a study file.
    ''' </summary>
    Public Const Extension As String = ".stx"

    ''' <summary>
    ''' Returns the 1-based index of the next question for questionOrder 0 to 3, also storing it in
    ''' currentPos and lastAsked, then refreshes the study form. Any other questionOrder returns -1.
    ''' Weight is timesWrong minus timesRight, e.g. 5 wrong and 2 right gives 3, or -7 if that
    ''' question was just asked.
    ''' </summary>
    Public Function findNextQuestionToStudy() As Short
        Dim questionWeight As Double
        ' Start far below any real weight so the first question checked always becomes the max.
        Dim maxDouble As Double = -999999
        Dim maxIndex As Short
        Dim generatedIndex As Short
        Dim i As Short
        ' Shift the history before picking: lastAsked2 takes the previous lastAsked and lastAsked
        ' takes the question now shown. That makes the -10 penalty below fall on the current
        ' question so it is not asked twice in a row.
        lastAsked2 = lastAsked
        lastAsked = currentPos
        findNextQuestionToStudy = -1

        'ask which question type option is selected
        If questionOrder = 0 Then
            'highest score algorithm
            For i = questionCount To 1 Step -1 'THIS SETS IT TO THE TOP QUESTION IF SEVERAL ARE TIED
                'get the weight of this question
                questionWeight = (list(i).timesWrong - (1 * list(i).timesRight))

                'decrease the weight of the question asked previously
                If i = lastAsked Then questionWeight -= 10

                'get the highest value
                If questionWeight >= maxDouble Then
                    ' The loop runs downward and >= lets later equal weights replace the max, so
                    ' ties end at the lowest index.
                    maxDouble = questionWeight
                    maxIndex = i
                End If
            Next i
            currentPos = maxIndex
            findNextQuestionToStudy = maxIndex
        End If

        If questionOrder = 1 Then
            'highest score weighted search (higher score gets higher % chance chosen)
            For i = questionCount To 1 Step -1
                ' Draws questionCount random indices, repeats allowed, and keeps the best weight
                ' among them. A high weight is likely but not certain to win. Strict > keeps the
                ' first draw of a tie.
                generatedIndex = CShort(Int((rnd * (questionCount))) + 1)

                questionWeight = (list(generatedIndex).timesWrong - (1 * list(generatedIndex).timesRight))

                'decrease the weight of the question asked previously
                If generatedIndex = lastAsked Then questionWeight -= 10

                'get the highest value
                If questionWeight > maxDouble Then
                    maxDouble = questionWeight
                    maxIndex = generatedIndex
                End If
            Next i
            currentPos = maxIndex
            findNextQuestionToStudy = maxIndex
        End If

        If questionOrder = 2 Then
            'random
            generatedIndex = CShort(Int((rnd * (questionCount))) + 1)
            currentPos = generatedIndex
            findNextQuestionToStudy = generatedIndex
        End If

        If questionOrder = 3 Then
            'normal order
            For i = 1 To questionCount
                questionWeight = (list(i).timesWrong - (1 * list(i).timesRight))

                'decrease the weight of the question asked previously
                If i = lastAsked Then questionWeight -= 10

                'get the highest value
                If questionWeight >= maxDouble Then
                    ' Same weighting as mode 0, but the loop runs upward with >=, so ties end at
                    ' the highest index.
                    maxDouble = questionWeight
                    maxIndex = i
                End If
            Next i
            currentPos = maxIndex
            findNextQuestionToStudy = maxIndex
        End If

        lastAsked = findNextQuestionToStudy

        ' Runs after currentPos is set so the form shows the newly picked question.
        JC.Global.StudyForm.updateQuestion()
        frmStudy.frmStudy_Resize(Nothing, Nothing)
    End Function

    Public Function CloneWithValues(ByVal e As DataGridViewRow) As DataGridViewRow
        Dim row As DataGridViewRow
        Dim cell As DataGridViewCell
        'copy the row and then copy the values into that row
        row = CType(e.Clone(), DataGridViewRow)
        Dim intIndex As Integer = 0
        For Each cell In e.Cells
            row.Cells(intIndex).Value = cell.Value
            intIndex += 1
        Next cell
        Return row
    End Function

    ''' <summary>
    ''' Omitted Integer optionals arrive as 0, so a new question starts with no right or wrong
    ''' answers.
    ''' </summary>
    Public Function addQuestion(ByRef axq As String, ByRef answer As String, Optional ByRef timesRight As Integer = Nothing, Optional ByRef timesWrong As Integer = Nothing, Optional ByVal extraSteps As List(Of extraStep) = Nothing, Optional ByVal refreshData As Boolean = True) As Long
        Dim q As question = New question
        q.questionText = axq
        q.answer = answer
        q.timesRight = timesRight
        q.timesWrong = timesWrong
        q.extraSteps = extraSteps

        ' The overload already updates questionCount; this writes the same count back.
        questionCount = CShort(addQuestion(q, refreshData))
        addQuestion = questionCount
    End Function

    Public Function addQuestion(ByVal q As question, Optional ByVal refreshData As Boolean = True) As Long
        ' Capacity is 3000, and list is indexed 1 to questionCount, so its upper bound must be at
        ' least 3000. Questions past the cap, blank ones after cleanString, and duplicates are
        ' skipped without notice. An unchanged return count is the only sign of a skip.
        If questionCount < 3000 Then
            If cleanString(q.questionText) <> String.Empty And cleanString(q.answer) <> String.Empty Then
                If Not alreadyInDatabse(q.questionText, q.answer) Then
                    questionCount = questionCount + 1
                    list(questionCount).questionText = cleanString(q.questionText)
                    list(questionCount).answer = cleanString(q.answer)
                    list(questionCount).timesRight = q.timesRight
                    list(questionCount).timesWrong = q.timesWrong
                    list(questionCount).extraSteps = q.extraSteps
                    If refreshData Then


                        ' If adding one grid row fails, the whole answer list is rebuilt instead.
                        ' Columns are number, answer, question.
                        Try
                            'add row
                            frmViewAll.questionList.Rows.Add(questionCount, q.answer, q.questionText)
                        Catch
                            frmViewAll.refreshMultipleAnswers()
                        End Try

                    End If

                    Try

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        End If
        addQuestion = questionCount
    End Function

    ''' <summary>
    ''' Removes by moving the last question into slot i, so order is not kept and the former last
    ''' question takes index i. When deleting several, go from the highest index down so a question
    ''' still to be deleted is never moved into a slot already passed. Pass refresh False in such
    ''' loops and refresh once at the end.
    ''' </summary>
    Public Sub deleteQuestion(ByVal i As Integer, Optional ByVal refresh As Boolean = True)
        needToSave = True
        list(i) = list(questionCount)

        questionCount = questionCount - 1
        ' The freed slot gets a new question, so the next card added does not overwrite slot i.
        list(questionCount + 1) = New question
        If refresh Then frmViewAll.refreshViewAll()
    End Sub

    ''' <summary>
    ''' Returns the text between the first leftWord at or after 1-based position right and the next
    ''' rightWord. A right of 0 starts at the beginning, and a negative right returns "". left gets
    ''' leftWord's 1-based position or stays -1. An empty rightWord returns everything after
    ''' leftWord. Example: "a[x]b" with "[" and "]" gives positions 2 and 4, length 4-2-1 = 1,
    ''' result "x".
    ''' </summary>
    Public Function extractText(ByRef text As String, ByRef leftWord As String, Optional ByRef rightWord As String = Nothing, Optional ByRef left As Integer = Nothing, Optional ByRef right As Integer = Nothing) As String
        Dim temp As Integer
        left = -1
        Dim tempIndex As Integer
        Dim extract As String
        extract = String.Empty
        If right > -1 Then
            If right > 0 Then
                temp = InStr(right, text, leftWord)
            Else 'start at beginning
                temp = InStr(text, leftWord)
            End If

            If temp > 0 Then
                left = temp
            End If

            If temp > 0 Then
                tempIndex = InStr(temp, text, rightWord)
            End If

            If temp > 0 And rightWord = String.Empty Then
                extract = Mid(text, temp + Len(leftWord))
            ElseIf temp > 0 And (tempIndex - temp - Len(leftWord)) > 0 Then
                extract = Mid(text, temp + Len(leftWord), tempIndex - temp - Len(leftWord))
            End If
        End If
        extractText = extract
    End Function

    Public Function myfunction() As String
        myfunction = "a"
    End Function

    ''' <summary>
    ''' Returns True on the first UTF-16 code unit in 1424 to 2047 or 11568 to 11647. Surrogate
    ''' halves are tested one at a time, so characters above 65535 never match. Empty or Nothing
    ''' input returns False.
    ''' </summary>
    Public Function IsStringRTL(ByVal s As String) As Boolean
        'UNICODE CHARACTERS in spanish are 256bytes. I detected the RTL characters by using the unicode character sets.
        ' The RTL character 'א' is found 
        ' in the 'general' characters, consisting of 1424 to 1536. I think the RTL languages are located in various sections
        ' of the unicode character set making it difficult to code select RTL characters, but I've included what seem to be several
        ' of the more popular RTL character sets, though not guaranteed complete

        'Assume not RTL
        IsStringRTL = False

        'Test for RTL
        If Len(s) <> 0 Then
            Dim bArr() As Byte
            Dim intChar As Integer
            Dim i As Integer
            Dim i2 As Integer

            'Get the unicode characters in bytes
            bArr = System.Text.Encoding.Unicode.GetBytes(s)

            'Loop through the characters
            For i = 0 To UBound(bArr) Step 2

                'Get the character as an integer
                intChar = bArr(i) + (256 * bArr(i + 1))
                i2 = intChar

                'Check for RTL characters, one if found will make the entire string RTL
                'For more information look up the unicode character map table
                If i2 >= 1424 And i2 <= 1535 Then
                    IsStringRTL = True
                    Exit Function 'this is a positive indication of RTL characters, guarenteed so RTL
                ElseIf i2 >= 1536 And i2 <= 1791 Then
                    IsStringRTL = True
                    Exit Function 'this is a positive indication of RTL characters, not guarenteed so RTL
                ElseIf i2 >= 1792 And i2 <= 1871 Then
                    IsStringRTL = True
                    Exit Function 'this is a positive indication of RTL characters, not guarenteed so RTL
                ElseIf i2 >= 1984 And i2 <= 2047 Then
                    IsStringRTL = True
                    Exit Function 'this is a positive indication of RTL characters, not guarenteed so RTL
                ElseIf i2 >= 1920 And i2 <= 1983 Then
                    IsStringRTL = True
                    Exit Function 'this is a positive indication of RTL characters, not guarenteed so RTL
                ElseIf i2 >= 11568 And i2 <= 11647 Then
                    IsStringRTL = True
                    Exit Function 'this is a positive indication of RTL characters, not guarenteed so RTL
                ElseIf i2 >= 1872 And i2 <= 1919 Then
                    IsStringRTL = True
                    Exit Function
                Else
                    'This character isn't RTL so check more characters
                End If

            Next i

        End If

    End Function

    Public Function FormatLineEndingsEx(ByVal value As String) As String
        Dim index As Integer
        'Returns a string with Environment.NewLine converted to <br />
        If Not value Is Nothing And value <> String.Empty Then

            ' The string grows by 5 characters per break, so the extra 1000 and the check below
            ' keep Value within Maximum.
            frmFactFinder.ProgressBar1.Maximum = value.Length + 1000
            'loop until all data is obtained
            Do While value.IndexOf(vbNewLine, (index + 1)) <> -1
                If index < frmFactFinder.ProgressBar1.Maximum Then
                    frmFactFinder.ProgressBar1.Value = index
                End If

                ' DoEvents runs only when index Mod 500 = 1, so UI updates depend on where breaks
                ' fall rather than on a fixed interval.
                If index Mod 500 = 1 Then
                    Application.DoEvents()
                End If
                index = value.IndexOf(vbNewLine, (index + 1))
                Dim tempString As String
                tempString = value.Substring(index - 1, 1)
                If tempString = "<" Then 'remove <br> if already added
                    value = value.Substring(0, index - 1) & "<br />" & value.Substring(index + 1)
                    index = index + 2 'gets rid of <br />
                Else
                    value = value.Substring(0, index) & "<br />" & value.Substring(index + 1)
                    index = index + 1
                End If
            Loop
        End If
        FormatLineEndingsEx = value
    End Function

    Public Function checkIfInRange(ByRef x1 As Integer, ByRef y1 As Integer, ByRef xStart As Integer, ByRef yStart As Integer, ByRef xEnd As Integer, ByRef yEnd As Integer) As Boolean
        checkIfInRange = False
        ' Both bounds are inclusive on both axes.
        If x1 >= xStart And x1 <= xEnd And y1 >= yStart And y1 <= yEnd Then checkIfInRange = True
    End Function

    Public Function alreadyInDatabse(ByRef axq As String, ByRef answer As String) As Boolean
        Dim row As Integer
        For row = 1 To questionCount
            ' Both question and answer must match. The loop keeps scanning after a match.
            If list(row).questionText = axq And list(row).answer = answer Then
                alreadyInDatabse = True
            End If
        Next row
    End Function

    Public Function addLeadingZeros(ByVal timePart As String)
        ' Under Option Strict Off the string is compared as a number: "5" gives "05", and
        ' non-numeric input throws.
        If timePart < 10 Then
            addLeadingZeros = "0" & timePart
        Else
            addLeadingZeros = timePart
        End If
    End Function

    Public Sub autoSave()
        ' Any failure is ignored, so an autosave can fail without a message. Nothing is written
        ' while the list is empty.
        On Error Resume Next
        If questionCount > 0 Then
            Dim path As String
            path = frmStudy.findBestPath
            ' Saves over the opened file when there is one, otherwise to DatabaseBackup.cynetia
            ' under findBestPath.
            If frmStudy.fullPath <> String.Empty Then
                saveUnicodeNew(frmStudy.fullPath)
            Else
                saveUnicodeNew(path & "\DatabaseBackup.cynetia")

            End If

        End If

    End Sub

    Public Sub saveUnicodeNew(ByVal filename As String)
        Dim xmlDoc As New XmlDocument
        Dim xmlDParent As XmlNode
        Dim xmlDChild As XmlNode
        Dim newT As XmlNode
        Dim deckNode As XmlNode
        Dim cell As Integer
        Dim row As Integer

        '<?xml version="1.0" encoding="UTF-8" access"public"/>
        Dim [declare] As XmlNode = xmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
        xmlDoc.AppendChild([declare])

        '<!-- Comment -->
        Dim comment As XmlComment = xmlDoc.CreateComment("Created with " & questionCount & ".  ")
        xmlDoc.InsertAfter(comment, [declare])
        ' Both comments are inserted right after the declaration, so this one ends up above the
        ' first in the file.
        comment = xmlDoc.CreateComment(" Author holds copyright.  (c)2012.  ")
        xmlDoc.InsertAfter(comment, [declare])

        'new element
        deckNode = xmlDoc.CreateElement("studyDeck")
        xmlDoc.AppendChild(deckNode)

        'new element attribute 
        Dim att As XmlAttribute
        Dim notesNode As XmlNode
        Dim notesTextNode As XmlNode

        ' The root is studyDeck with version 5.0, holding one studyQuestion per entry and a final
        ' studyNotes/studyNotesXML node, the names openUnicode reads.
        Dim attribValue As String = "5.0"
        att = xmlDoc.CreateAttribute(String.Empty, "version", String.Empty)
        att.Value = attribValue
        deckNode.Attributes.Append(att)

        For cell = 1 To questionCount

            '<studyQuestion>
            xmlDChild = xmlDoc.CreateElement("studyQuestion")

            '<axQ>
            newT = xmlDoc.CreateElement("axQ")
            newT.AppendChild(xmlDoc.CreateTextNode(dirtyString(list(cell).questionText, False)))
            xmlDChild.AppendChild(newT)

            '<answer>
            newT = xmlDoc.CreateElement("answer")
            newT.AppendChild(xmlDoc.CreateTextNode(dirtyString(list(cell).answer, False)))
            xmlDChild.AppendChild(newT)

            '<timesRight>
            newT = xmlDoc.CreateElement("timesRight")
            newT.AppendChild(xmlDoc.CreateTextNode(list(cell).timesRight))
            xmlDChild.AppendChild(newT)

            '<timesWrong>
            newT = xmlDoc.CreateElement("timesWrong")
            newT.AppendChild(xmlDoc.CreateTextNode(list(cell).timesWrong))
            xmlDChild.AppendChild(newT)

            ' Steps are written as flat siblings inside studyQuestion, after timesWrong, each named
            ' by its kind (extraWrongAnswer, extraCorrectAnswer, extraStep) as openUnicode reads them.
            ' A hint follows its own step and is left out when empty; the readers skip it.
            If Not list(cell).extraSteps Is Nothing Then

                'Go through and save the extra steps
                For row = 0 To list(cell).extraSteps.Count - 1
                    'here save the individual row

                    'create extraSteps
                    '<extraWrongAnswer>, <extraCorrectAnswer> or <extraStep>
                    newT = xmlDoc.CreateElement(list(cell).extraSteps(row).extraType.ToString())
                    newT.AppendChild(xmlDoc.CreateTextNode(list(cell).extraSteps(row).text))
                    xmlDChild.AppendChild(newT)

                    If list(cell).extraSteps.Count > 0 Then
                        'Only save hint if its there
                        If list(cell).extraSteps(row).hint <> String.Empty Then
                            '<hint>
                            newT = xmlDoc.CreateElement("hint")
                            newT.AppendChild(xmlDoc.CreateTextNode(list(cell).extraSteps(row).hint))
                            xmlDChild.AppendChild(newT)
                        End If
                    End If
                Next
            End If

            '</studyQuestion>
            xmlDChild.AppendChild(newT)
            deckNode.AppendChild(xmlDChild)
        Next

        notesNode = xmlDoc.CreateElement("studyNotes")
        notesTextNode = xmlDoc.CreateElement("studyNotesXML")

        'child data node
        notesTextNode.AppendChild(xmlDoc.CreateTextNode(studyNotes))

        notesNode.AppendChild(notesTextNode)

        deckNode.AppendChild(notesNode)

        ' Save replaces any existing file of that name.
        xmlDoc.Save(filename)
    End Sub

    'opens up a dialog
    Public Function openDialog(ByVal startPath As String, Optional ByVal title As String = "Open File", Optional ByVal filter As String = "All Files (*.*)") As String
        Dim fd As OpenFileDialog
        Dim returnString As String

        returnString = String.Empty
        fd = New OpenFileDialog

        'Set the Filter, FilterIndex, and Title properties
        With fd
            ' A filter with no "|" throws: the pattern is taken from its text (".txt", "HTML File (*.html)").
            .Filter = If(filter.Contains("|"), filter, filter & "|*" & filter.Substring(Math.Max(0, filter.LastIndexOf("."c))).TrimEnd(")"c))
            .FilterIndex = 1
            .Title = title
            'Set the startup directory
            .InitialDirectory = startPath
        End With

        'Use the following code to display the Open dialog and save the result
        If fd.ShowDialog() = DialogResult.OK Then
            ' Cancel returns an empty string.
            returnString = fd.FileName
        Else
            returnString = String.Empty
        End If
        fd.Dispose()
        fd = Nothing
        openDialog = returnString
    End Function

    'save file as dialog
    Public Function saveDialog(ByVal startPath As String, Optional ByVal filename As String = "", Optional ByVal title As String = "Save File", Optional ByVal filter As String = "All Files (*.*)") As String
        'Get a new SaveFileDialog instance
        Dim fd As SaveFileDialog
        Dim returnString As String
        returnString = String.Empty
        fd = New SaveFileDialog

        'Set the Filter, FilterIndex and Title properties
        With fd
            ' A filter with no "|" throws: the pattern is taken from its text (".txt", "HTML File (*.html)").
            .Filter = If(filter.Contains("|"), filter, filter & "|*" & filter.Substring(Math.Max(0, filter.LastIndexOf("."c))).TrimEnd(")"c))
            .FilterIndex = 1
            .Title = title
            'Set the startup directory
            .InitialDirectory = startPath

            .FileName = filename

            ' No overwrite prompt here. The HTML and word-search exports check for an existing
            ' file and ask themselves.
            .OverwritePrompt = False
        End With

        'Use the following code to display the Save dialog and save the result
        If fd.ShowDialog() = DialogResult.OK Then
            returnString = fd.FileName
        Else
            returnString = String.Empty
        End If
        fd.Dispose()
        fd = Nothing
        saveDialog = returnString
    End Function

    Public Sub GenerateMultipleHTML()
        On Error GoTo errorIn
        Dim path As String
        Dim origName As String
        Dim folder As String
        Dim filename As String
        Dim userChoice As Object
        Dim fileNumbers(0) As Integer

        'find best path
        path = frmStudy.findBestPath()

        origName = frmStudy.filename.Replace(CyneTia.Extension, ".html")
        filename = saveDialog(path, origName, "Save HTML File As", "HTML File (*.html)")
        If filename = String.Empty Then Exit Sub

        If InStr(1, filename, ".html") < 1 Then filename = insertText(filename, ".html", Len(filename))
        userChoice = 1
        If filename <> String.Empty Then

            'check if file exists, then ask for overwrite
            Dim MyFileCheck = New System.IO.FileInfo(filename)
            If MyFileCheck.Exists() Then
                userChoice = MsgBox("File Already Exists: " & filename & ", Overwrite?", MsgBoxStyle.OkCancel)
            End If

            If userChoice = 1 Then
                If InStr(UCase(filename), CyneTia.Extension) <> 0 Then
                    MsgBox("You cannot save a study file (" & CyneTia.Extension & ") as a HTML file.  Since you are using a study file, please select " & CyneTia.Extension & " files in the Save as Type dropdown menu on the Save HTML dialog (which just opened)." & vbCrLf & vbCrLf & "Hint: You can also just type in proper file name E.g. """ & filename & """.", MsgBoxStyle.OkOnly)
                End If
                'replace file type
                filename = Replace(filename, CyneTia.Extension, ".html")
                filename = Replace(filename, ".study", ".html")
                filename = Replace(filename, ".xml", ".html")
                filename = Replace(filename, ".cross", ".html")
                filename = Replace(filename, ".pw", ".html")
                filename = Replace(filename, ".textcontrol", ".html")

                'create a string array where we can remove old answer strings
                FileOpen(1, filename, OpenMode.Output)
                writeMultiChoiceHTML()
                ReDim fileNumbers(0)
                fileNumbers(0) = 1
                FileClose(fileNumbers)

                ' Opens the file with the program associated with its extension.
                System.Diagnostics.Process.Start(filename)
            End If

        End If

        Exit Sub
errorIn:
        ' Cancelling the dialog is not reported as an error. Any open file is closed.
        If Err.Description <> "User canceled the save dialog." Then MsgBox(Err.Description)
        FileClose()
    End Sub

    Public Sub generateFillInBlankHTML()
        On Error GoTo errorIn
        Dim path As String
        Dim origName As String
        Dim folder As String
        Dim filename As String
        Dim userChoice As Object
        Dim fileNumbers(0) As Integer

        origName = Replace(frmStudy.filename, CyneTia.Extension, ".html", 1, -1, CompareMethod.Text)
        path = frmStudy.findBestPath()
        filename = saveDialog(path, origName, "Save HTML File As", "HTML File (*.html)")
        If filename = String.Empty Then Exit Sub

        If InStr(1, filename, ".html") < 1 Then filename = insertText(filename, ".html", Len(filename))

        userChoice = 1

        'check if file exists, then ask for overwrite
        Dim MyFileCheck1 = New System.IO.FileInfo(filename)
        If MyFileCheck1.Exists() Then
            userChoice = MsgBox("File Already Exists: " & filename & ", Overwrite?", MsgBoxStyle.OkCancel)
        End If

        If userChoice = 1 Then
            If InStr(UCase(filename), CyneTia.Extension) <> 0 Then
                MsgBox("You cannot save a study file (" & CyneTia.Extension & ") as a HTML file.  Since you are using a study file, please select " & CyneTia.Extension & " files in the Save as Type dropdown menu on the Save HTML dialog (which just opened)." & vbCrLf & vbCrLf & "Hint: You can also just type in proper file name E.g. """ & filename & """.", MsgBoxStyle.OkOnly)
            End If
            'replace file type
            filename = Replace(filename, CyneTia.Extension, ".html")
            filename = Replace(filename, ".study", ".html")
            filename = Replace(filename, ".xml", ".html")
            filename = Replace(filename, ".cross", ".html")
            filename = Replace(filename, ".pw", ".html")
            filename = Replace(filename, ".textcontrol", ".html")

            FileOpen(1, filename, OpenMode.Output)
            writeHTML()
            ' FileClose with no arguments closes every open file number.
            FileClose()

            System.Diagnostics.Process.Start(filename)
        End If


        Exit Sub
errorIn:
        If Err.Description <> "User canceled the save dialog." Then MsgBox(Err.Description)
        FileClose()
    End Sub

    Public Sub GenerateWordSearch()
        On Error GoTo errorIn
        Dim path As String
        Dim origName As String
        Dim folder As String
        Dim filename As String
        Dim userChoice As Object
        Dim fileNumbers(0) As Integer

        'find best path
        path = frmStudy.findBestPath()

        origName = frmStudy.filename.Replace(CyneTia.Extension, ".rtf")
        filename = saveDialog(path, origName, "Save RTF File As", "Wordsearch Generator RTF File (*.rtf)")
        If filename = String.Empty Then Exit Sub

        ' .rtf is not among the extensions replaced below, so the chosen .rtf name is kept.
        If InStr(1, filename, ".rtf") < 1 Then filename = insertText(filename, ".rtf", Len(filename))

        userChoice = 1

        If filename <> String.Empty Then

            'check if file exists, then ask for overwrite
            Dim MyFileCheck = New System.IO.FileInfo(filename)
            If MyFileCheck.Exists() Then
                userChoice = MsgBox("File Already Exists: " & filename & ", Overwrite?", MsgBoxStyle.OkCancel)
            End If

            If userChoice = 1 Then
                If InStr(UCase(filename), CyneTia.Extension) <> 0 Then
                    MsgBox("You cannot save a study file (" & CyneTia.Extension & ") as a HTML file.  Since you are using a study file, please select " & CyneTia.Extension & " files in the Save as Type dropdown menu on the Save HTML dialog (which just opened)." & vbCrLf & vbCrLf & "Hint: You can also just type in proper file name E.g. """ & filename & """.", MsgBoxStyle.OkOnly)
                End If
                'replace file type
                filename = Replace(filename, CyneTia.Extension, ".html")
                filename = Replace(filename, ".study", ".html")
                filename = Replace(filename, ".xml", ".html")
                filename = Replace(filename, ".cross", ".html")
                filename = Replace(filename, ".pw", ".html")
                filename = Replace(filename, ".textcontrol", ".html")
                'create a string array where we can remove old answer strings
                FileOpen(1, filename, OpenMode.Output)
                writeWordSearch()
                ReDim fileNumbers(0)
                fileNumbers(0) = 1
                FileClose(fileNumbers)
                System.Diagnostics.Process.Start(filename)
            End If


        End If


        Exit Sub
errorIn:
        If Err.Description <> "User canceled the save dialog." Then MsgBox(Err.Description)
        ReDim fileNumbers(0)
        fileNumbers(0) = 1
        FileClose(fileNumbers)
    End Sub

End Module
