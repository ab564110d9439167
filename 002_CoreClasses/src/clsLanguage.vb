' Translates the text and tooltips of Windows Forms controls using prompt/answer entries parsed
' out of a language file. translateLanguage loads the shared list once, then translateControl
' walks the control tree. Each text passes through findBestTranslation, dirtyString and TrimEX
' before fixRTL sets its direction. findBestTranslation tries each word whole, exactly or in
' singular form, or else splits it into letter and non-letter runs translated one by one.
Imports System.Windows.Forms


Public Class clsLanguage
    ''' <summary>
    ''' Shared by all instances; translateLanguage loads it only while it is empty, and
    ''' findWholeWordTranslation reads it directly.
    ''' </summary>
    Public Shared translationMatrix As New List(Of question)
    ''' <summary>
    ''' Serves both as the language file path handed to the loader and as the switch compared with
    ''' "English" or blank.
    ''' </summary>
    Public language As String


    ''' <summary>
    ''' Trims spaces, tabs, line breaks, vertical tabs, character 23 and nulls from both ends only.
    ''' </summary>
    Public shared Function TrimEX(str as String) As String
        return str.Trim(" "c, vbTab, vbCr, ControlChars.Cr, vbLf, ControlChars.VerticalTab, Chr(23), ControlChars.NullChar)
    End Function
    ''' <summary>
    ''' Each entry is read as a quoted prompt, then the answer up to a comma, times right, times
    ''' wrong up to "}", and an optional ["..."] distractor list. The count after "found" is checked
    ''' against the entries read. On Error Resume Next lets a failing step leave that field unset
    ''' and carry on.
    ''' </summary>
    Public Sub loadTranslationMatrix(ByVal languageFile As String, ByRef translationMatrix As List(Of question))
        On Error Resume Next
        translationMatrix = New List(Of question)

        Dim entryIndex As Long
        Dim complete As Boolean
        Dim found As Long

        Dim nextQuotePos As Long, listStartPos As Long
        Dim quotePos As Long
        Dim pos As Long

        Dim fileText As String

        Dim x As Long

        If System.IO.File.Exists(languageFile) Then
            fileText = GetFileContents(languageFile)

            'populate language versions
            x = CLng(extractText(fileText, "begin", "found", 0, 0))
            found = CLng(extractText(fileText, "found", """", 0, 0))

            'populate language file

            While complete = False
                ' Stores the position of the next double quote from pos in quotePos, or -1 when none
                ' is left, which ends the loop.
                extractText(fileText, """", """", quotePos, pos)

                ' The entry is added before the end test, so the last pass adds one more entry
                ' than were parsed, which is why entryIndex is reduced by one after the loop.
                translationMatrix.Add(New question)

                If quotePos > pos Then
                    pos = quotePos
                    ' pos+0 and pos+1 pass copies as startPos while positionFound moves pos to the
                    ' delimiter found. Example: "Open"Abrir,3,1} yields Open, Abrir, 3 and 1, with
                    ' pos ending on the second comma.
                    translationMatrix(entryIndex).Prompt = extractText(fileText, """", """", pos, pos + 0)
                    ' Starting at pos+1 finds the prompt's closing quote, so the answer runs from
                    ' there to the next comma.
                    translationMatrix(entryIndex).answer = extractText(fileText, """", ",", pos, pos + 1)
                    translationMatrix(entryIndex).timesRight = extractText(fileText, ",", ",", pos, pos + 0)

                    translationMatrix(entryIndex).timesWrong = extractText(fileText, ",", "}", pos, pos + 1)

                    ' extractText overwrites pos through positionFound, so the value saved here is
                    ' put back afterwards.
                    quotePos = pos
                    nextQuotePos = InStr(pos, fileText, """", CompareMethod.Binary)
                    listStartPos = InStr(pos, fileText, "[""", CompareMethod.Binary)

                    ' InStr gives 0 when no list follows, which is below any found quote, so this
                    ' branch runs anyway; extractText then returns empty, leaving only the prefix
                    ' that the next line clears.
                    If listStartPos < nextQuotePos Then
                        translationMatrix(entryIndex).distractors = "[""" + extractText(fileText, "[""", """]", pos, pos + 0)

                        If translationMatrix(entryIndex).distractors = "[""" Then translationMatrix(entryIndex).distractors = ""
                    End If
                    pos = quotePos
                Else
                    complete = True
                End If
                entryIndex = entryIndex + 1
            End While

            entryIndex = entryIndex - 1
            ' A count mismatch is only reported; the parsed entries are kept.
            If entryIndex <> found Then
                MsgBox("Expected Number :" & found & ", Received : " & entryIndex)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns the text between the first headerText at or after startPos and the next after.
    ''' startPos is 1-based, 0 means the start, and a negative value gives empty. When after is
    ''' empty or Nothing, which VB compares as equal, it returns everything past the header.
    ''' positionFound gets the header position or -1. Example: x"abc"y with quotes as both
    ''' delimiters gives abc and position 2.
    ''' </summary>
    Public Function extractText(ByRef TextToSearch As String, ByRef headerText As String, Optional ByRef after As String = Nothing, Optional ByRef positionFound As Integer = Nothing, Optional ByRef startPos As Integer = Nothing) As String
        positionFound = -1
        Dim afterPos As Integer
        Dim headerPos As Integer
        Dim result As String = String.Empty


        If startPos > -1 Then
            If startPos > 0 Then
                headerPos = InStr(startPos, TextToSearch, headerText, CompareMethod.Binary)
            Else
                headerPos = InStr(TextToSearch, headerText, CompareMethod.Binary)
            End If

            If headerPos > 0 Then positionFound = headerPos

            If headerPos > 0 Then afterPos = InStr(headerPos + Len(headerText), TextToSearch, after, CompareMethod.Binary)


            If after = String.Empty Then
                result = Mid(TextToSearch, headerPos + Len(headerText))
            ElseIf headerPos > 0 And afterPos - headerPos - Len(headerText) > 0 Then
                result = Mid(TextToSearch, headerPos + Len(headerText), afterPos - headerPos - Len(headerText))
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Any read failure is rethrown as an ApplicationException carrying only the original message.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String, _
       Optional ByRef ErrInfo As String = Nothing) As String
        Dim strContents As String = String.Empty
        Dim objReader As IO.StreamReader

        Try

            objReader = New IO.StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
        Catch Ex As Exception
            Throw New ApplicationException(Ex.Message)
        End Try

        Return strContents

    End Function

    ''' <summary>
    ''' All exceptions are swallowed, so a failed load leaves the control untouched.
    ''' </summary>
    Public Sub translateLanguage(ByRef controlToTranslate As Control, Optional ByVal theToolTip As ToolTip = Nothing)
        Try
            If translationMatrix.Count <= 0 Then loadTranslationMatrix(language, translationMatrix)
            If language <> "English" And Not language.Trim = String.Empty Then
                translateControl(translationMatrix, controlToTranslate, theToolTip)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Depth first: a child's descendants are translated before the child itself. Each descendant's
    ''' text is replaced, and its tooltip is replaced when the translation is non-empty, while the
    ''' loop leaves formToTranslate's own text alone. Returns the last child visited, or
    ''' formToTranslate when it has none.
    ''' </summary>
    Public Function translateControl(ByRef translationMatrix As List(Of question), ByVal formToTranslate As Control, ByVal theToolTip As ToolTip) As Control
        Dim controlToTranslate As Control = formToTranslate

        For Each itemControl As Control In formToTranslate.Controls
            controlToTranslate = itemControl
            If controlToTranslate.Controls.Count > 0 Then
                translateControl(translationMatrix, controlToTranslate, theToolTip)
            End If

            Try
                ' fixRTL must follow the text change so the direction matches the new text; a
                ' failure skips only this control.
                controlToTranslate.Text = TrimEX(dirtyString(findBestTranslation(controlToTranslate.Text, translationMatrix)))
                fixRTL(controlToTranslate)

                If theToolTip IsNot Nothing Then
                    Dim aString As String = theToolTip.GetToolTip(controlToTranslate)
                    aString = TrimEX(dirtyString(findBestTranslation(aString, translationMatrix)))

                    If aString <> String.Empty Then
                        theToolTip.SetToolTip(controlToTranslate, aString)
                    End If

                End If
            Catch ex As Exception
            End Try
        Next

        If controlToTranslate Is Nothing Then
            Try
                formToTranslate.Text = TrimEX(dirtyString(findBestTranslation(formToTranslate.Text, translationMatrix)))
                Dim aString As String = theToolTip.GetToolTip(formToTranslate)
                aString = TrimEX(dirtyString(findBestTranslation(aString, translationMatrix)))
                theToolTip.SetToolTip(formToTranslate, aString)
            Catch ex As Exception

            End Try

        End If

        Return controlToTranslate
    End Function

    ''' <summary>
    ''' With codeSafe False, the default, brackets and dashes are rewritten first, so the later
    ''' "[=", "=]" and "&lt;i&gt;" mappings see that rewritten text.
    ''' </summary>
    Public Function dirtyString(ByRef theString As String, Optional ByRef codeSafe As Boolean = False) As String
        Dim translated As String = theString
        If Not codeSafe Then
            translated = Replace(translated, "(", ")")
            translated = Replace(translated, "[", "]")
            translated = Replace(translated, "<", ">")
            translated = Replace(translated, "--", ")")
            translated = Replace(translated, "-", ")")
        End If
        'Case this is an ini entry


        translated = Replace(translated, "[=", "{")
        translated = Replace(translated, "=]", "}")
        translated = Replace(translated, "<i>", "^")
        Return translated
    End Function
    ''' <summary>
    ''' Splits on single spaces and tries each word whole, then falls back to
    ''' findPartialWordTranslation, which never returns the sentinel. Words are rejoined with one
    ''' space, trimmed and sentence-cased. Both lookups read the shared list, not this argument.
    ''' Example: with open→abrir and file→archivo, "open file" gives "Abrir archivo".
    ''' </summary>
    Public Function findBestTranslation(ByVal phrase As String, Optional ByRef translationMatrix As List(Of question) = Nothing) As String

        If translationMatrix Is Nothing Then translationMatrix = translationMatrix
        Dim answer As String = String.Empty
        Dim words() As String = phrase.Split(" "c)
        Dim translatedWord As String = String.Empty

        For count As Long = 0 To words.Length - 1
            translatedWord = findWholeWordTranslation(words(count))
            If translatedWord = "^^not found^^" Then
                translatedWord = findPartialWordTranslation(words(count))
            End If
            If translatedWord <> "^^not found^^" Then words(count) = translatedWord
        Next
        For Each y As String In words
            answer = answer + y + " "
        Next
        answer = answer.Trim
        Return SentenceCase(answer)
    End Function

    ''' <summary>
    ''' Only the first character is upper-cased; empty input returns empty.
    ''' </summary>
    Public Function SentenceCase(ByRef sText As String) As String
        Return UCase(Left(sText, 1)) & Mid(sText, 2)
    End Function

    ''' <summary>
    ''' Splits into alternating runs of letters and non-letters, not at case changes: "Save12File"
    ''' gives Save, 12 and File. count is stepped back after a non-letter run so the For increment
    ''' lands on the next run's first letter.
    ''' </summary>
    Private Function SplitCamelCase(ByVal text As String) As List(Of String)
        Dim result As List(Of String) = New List(Of String)()
        Dim gather As String = String.Empty
        Dim count As Long

        For count = 0 To text.Length - 1

            If Char.IsLetter(text(count)) Then
                gather = gather + text(count)

            Else
                If gather <> String.Empty Then
                    result.Add(gather)
                    gather = String.Empty
                End If

                Do
                    gather = gather + text(count)
                    If count < text.Length - 1 Then
                        count = count + 1
                    Else
                        count = count + 1
                        Exit Do
                    End If
                Loop Until Char.IsLetter(text(count)) Or count >= text.Length - 1

                result.Add(gather)

                count = count - 1
                gather = String.Empty
            End If

        Next count

        If gather <> String.Empty Then
            result.Add(gather)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Input containing "(", "{" or "&lt;" is returned as is. Otherwise spaces are removed, each
    ''' run is looked up whole, and the results are joined with nothing between them, so
    ''' "Save12File" with save→guardar gives "guardar12File".
    ''' </summary>
    Public Function findPartialWordTranslation(ByVal stringsToTranslate As String) As String

        If stringsToTranslate.Contains("(") Or stringsToTranslate.Contains("{") Or stringsToTranslate.Contains("<") Then
            Return stringsToTranslate
        End If

        stringsToTranslate = stringsToTranslate.Replace(" ", String.Empty)
        Dim translatedString As String = String.Empty
        Dim stringBreakdown As List(Of String)
        Dim translatedWord As String = String.Empty

        stringBreakdown = SplitCamelCase(stringsToTranslate)

        For Each item As String In stringBreakdown
            translatedWord = findWholeWordTranslation(item)

            If translatedWord <> "^^not found^^" Then
                translatedString = translatedString & translatedWord
            Else
                translatedString = translatedString & item
            End If
        Next

        Return translatedString
    End Function
    ''' <summary>
    ''' After TrimEX, "[^" is replaced before the lone "[" so the caret goes with it.
    ''' </summary>
    Public Function cleanString(ByRef theString As String) As String
        Dim  translated As String = theString
        translated = clsLanguage.TrimEX(translated)
        translated = Replace(translated, " ", " ")
        translated = Replace(translated, "_", "_")
        translated = Replace(translated, "'", "'")
        translated = Replace(translated, ",", ",")
        translated = Replace(translated, ".", ".")
        translated = Replace(translated, "]", ")")
        translated = Replace(translated, "?", ")")
        translated = Replace(translated, "[^", "(")
        translated = Replace(translated, "[", "(")
        translated = Replace(translated, "[?]", "(")
        translated = Replace(translated, "[_]", "(")
        translated = Replace(translated, "[?]", "(")

        Return translated
    End Function

    ''' <summary>
    ''' UTF-16 little-endian gives two bytes per code unit, combined as low + 256 × high; the first
    ''' unit in any listed range returns True. Example: bytes 208 and 5 give 1488, inside 1424 to
    ''' 1535.
    ''' </summary>
    Public Function IsStringRTL(ByVal strText As String) As Boolean
        Dim bytText() As Byte
        Dim nLetter As Integer
        Dim nByte As Integer
        Dim nCode As Integer
        If Len(strText) = 0 Then Return False

        bytText = System.Text.Encoding.Unicode.GetBytes(strText)
        nByte = UBound(bytText)
        Dim bAnswer As Boolean = False
        For nLetter = 0 To nByte Step 2
            nCode = bytText(nLetter) + 256 * bytText(nLetter + 1)
            Select Case nCode
                Case 1424 To 1535 : bAnswer = True : Exit For
                Case 1536 To 1791 : bAnswer = True : Exit For
                Case 1792 To 1871 : bAnswer = True : Exit For
                Case 1984 To 2047 : bAnswer = True : Exit For
                Case 1920 To 1983 : bAnswer = True : Exit For
                Case 11568 To 11647 : bAnswer = True : Exit For
                Case 1872 To 1919 : bAnswer = True : Exit For
            End Select
        Next
        Return bAnswer
    End Function

    ''' <summary>
    ''' Reads the current text, so it must run after translation; failures go to ErrLog.
    ''' </summary>
    Public Sub fixRTL(ByVal theControl As Control)
        Try
            If IsStringRTL(theControl.Text) Then
                theControl.RightToLeft = RightToLeft.Yes
            Else
                theControl.RightToLeft = RightToLeft.No
            End If
        Catch ex As Exception
            ErrLog("Error translating font", "fixRTL")
        End Try
    End Sub
    ''' <summary>
    ''' Compares the word with every prompt, ignoring case. An exact match wins, else a prompt equal
    ''' to the singular form, else "^^not found^^". There is no early exit, so the last match wins.
    ''' Example: "Keys" matches prompt "key" through "KEY".
    ''' </summary>
    Public Function findWholeWordTranslation(ByVal wordToTranslate As String) As String

        findWholeWordTranslation = "^^not found^^"

        Try
            Dim standardName As String = String.Empty

            For Each question As question In translationMatrix
                If question.Prompt IsNot Nothing Then
                    If question.Prompt.ToUpper = PluralToSingular(wordToTranslate.ToUpper) Then standardName = question.answer

                    If question.Prompt.ToUpper = wordToTranslate.ToUpper Then findWholeWordTranslation = question.answer
                End If
            Next

            If findWholeWordTranslation = "^^not found^^" And standardName <> String.Empty Then findWholeWordTranslation = standardName
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Handles a few fixed words, or else drops a trailing "s". All-lower and all-upper input keep
    ''' their case, while mixed input is returned as built, so "Options" gives "option" but "Cats"
    ''' gives "Cat".
    ''' </summary>
    Public Function PluralToSingular(ByVal plural As String) As String
        Dim lower As String = plural.ToLower
        Dim singular As String

        If lower = "escapes" Then
            singular = "escape"
        ElseIf lower = "weaknesses" Then
            singular = "weakness"
        ElseIf (lower = "keys") Then
            singular = "key"
        ElseIf (lower = "options") Then
            singular = "option"
        ElseIf (lower = "dies") Then
            singular = "die"
        ElseIf lower.EndsWith("k" & New Char() {"i"c, "f"c}) AndAlso ("aeioux".IndexOf(lower.Substring(lower.Length - 4, 1)) < 0) Then
            singular = plural.Substring(0, plural.Length - 3) & "fe"
        ElseIf lower.EndsWith("s") Then
            singular = plural.Substring(0, plural.Length - 1)
        Else
            singular = plural
        End If

        If plural = lower Then
            Return singular.ToLower
        ElseIf plural = plural.ToUpper Then
            Return singular.ToUpper
        End If

        Return singular
    End Function
End Class
