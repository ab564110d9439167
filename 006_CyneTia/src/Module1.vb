' Keeps the study program's shared state (the question table, grading and display settings, fonts
' and the chosen language) and the helpers that read and change it. Answers are graded by
' isCorrect, which normalizes both sides and compares their difference score with
' gradingStrictness. Settings pass through three stages: loadSettings reads them from
' settings.dat, setControls copies them onto frmOptions, and applyChanges reads the form back into
' the fields. saveSettings writes the eleven values in the exact order that loadSettings reads
' them back.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Windows.Forms
Imports Newtonsoft.Json

Partial Module Module1
	' new declarations
	Public SettingsForms As New OBVATO.SettingsFormsList
	Friend studyNotes As String = String.Empty

	Public tempAnswer As String
	Public tempQuestion As String
	Public tempQuestNumber As Short
	''' <summary>
	''' Seeding with Now.Millisecond allows only 1000 distinct seeds, from 0 to 999.
	''' </summary>
	Public rand As New Random(Now.Millisecond)
	Public programFontSize As Short
	''' <summary>
	''' Used until loadSettings or resetToDefaults replaces it with a font from the settings file or
	''' from bestFontReturn.
	''' </summary>
	Public programFont As Font = Control.DefaultFont.Clone()
	Public printFont As New Font("Consolas", 20)
	Public gfontName As String = "Arial"
	Public questionCount As Short
	Public currentPos As Long
	Public lastAsked As Short
	Public lastAsked2 As Short
	Public mastered As Short
	Public startTime As Date
	''' <summary>
	''' Largest difference score that still counts as correct in doMatchUp. setControls recognizes
	''' only 0, 10, 15, 20, 25, 30 and 40.
	''' </summary>
	Public gradingStrictness As Short
	Public theFontSize As Double
	Public needToSave As Boolean
	''' <summary>
	''' Holds elements 0 through 3000. resetAll refills only 1 through 3000.
	''' </summary>
	Public list(3000) As question
	Public mazeMap As mapClass ' map class to hold the maze
	Public haveMastered As Boolean
	Public showQuickStart As Boolean
	Public showViewQuestions As Boolean
	Public accentNotRequired As Boolean
	Public enableVoice As Boolean
	''' <summary>
	''' Either "ENGLISH" or the full path of a language file, as stored by applyChanges from
	''' lstLanguage's key.
	''' </summary>
	Public language As String
	Public multipleChoice As Boolean
	Public fillInBlank As Boolean
	''' <summary>
	''' 0 means forward order and 1 means random order, as mapped by setControls and applyChanges.
	''' </summary>
	Public questionOrder As Short
	Public tempQuestionOrder As Integer
	Public xElsavex As Short
	Public yElsavex As Short
	Public ebColor As Integer
	Public OldWindowProc As Integer
	Public translationMatrix As New List(Of question)
	Public languageControlMatrix As New List(Of controlTranslations)
	Public globalAskQuestionGotRightStorage As Boolean
	Public messageForm As New frmCorrect
	Public questionType As questionTypeEnum = questionTypeEnum.FillInTheBlank
	Public Enum questionTypeEnum
		MultipleChoice
		FillInTheBlank
	End Enum

#Region "utils"


	''' <summary>
	''' Checks the main answer first. It then tries each extra step of type extraCorrectAnswer in
	''' turn and stops at the first match. Extra steps of other types are ignored. If enumerating
	''' extraSteps throws, the result from the main answer stands.
	''' </summary>
	Function isCorrect(ByVal studentAnswer As String, ByVal as1 As question, Optional ByRef theAccentNotRequired As Boolean = Nothing) As Boolean

		Dim temp As Boolean = False

		temp = doMatchUp(studentAnswer, as1.answer, theAccentNotRequired)

		If Not temp Then
			Try
				For Each extra In as1.extraSteps

					If extra.extraType = extraType.extraCorrectAnswer Then
						temp = doMatchUp(studentAnswer, extra.text, theAccentNotRequired)
					End If
					If temp Then
						Exit For
					End If
				Next
			Catch
			End Try
		End If
		Return temp
	End Function

	''' <summary>
	''' Both strings are trimmed and upper-cased before stringDiffrence scores them. For example,
	''' with gradingStrictness at 20, a score of 15 passes and a score of 21 fails. Through its
	''' ByRef parameter, the caller also receives the global accentNotRequired setting.
	''' </summary>
	Private Function doMatchUp(studentAnswer As String, correctAnswer As String, ByRef theAccentNotRequired As Boolean) As Boolean

		Dim tempC As Integer

		Dim temp As Boolean = False
		Dim everMutipleCorrect As Boolean = False
		Dim correctAnswer2 As String = dirtyString(correctAnswer, everMutipleCorrect)

		correctAnswer = TrimAM(correctAnswer2)
		theAccentNotRequired = accentNotRequired ' temporarily transfers setting to caller
		studentAnswer = TrimAM(studentAnswer)
		studentAnswer = UCase(studentAnswer)
		correctAnswer = UCase(correctAnswer)
		If theAccentNotRequired Then

			' Both sides are decomposed and lose their combining marks, so an answer typed with,
			' without or with other accents compares equal.
			studentAnswer = RegularExpressions.Regex.Replace(studentAnswer.Normalize(NormalizationForm.FormD), "\p{Mn}", String.Empty)
			correctAnswer = RegularExpressions.Regex.Replace(correctAnswer.Normalize(NormalizationForm.FormD), "\p{Mn}", String.Empty)
		End If

		tempC = stringDiffrence(correctAnswer, studentAnswer)


		If tempC <= gradingStrictness Then
			temp = True
		Else
			temp = False
		End If

		Return temp

	End Function


	''' <summary>
	''' Inside this module this shadows Interaction.MsgBox. An OkOnly call shows a fresh topmost
	''' frmCorrect modally and returns Nothing. Any other button style falls through to the standard
	''' message box.
	''' </summary>
	Public Function MsgBox(prompt As String, Optional buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional title As String = "") As MsgBoxResult
		If buttons = MsgBoxStyle.OkOnly Then

			messageForm = New frmCorrect(title, prompt)
			messageForm.TopMost = True
			messageForm.ShowDialog()
			Return Nothing
		Else

			Return Interaction.MsgBox(prompt, buttons, title)
		End If

	End Function
	''' <summary>
	''' Matches the form name case-insensitively against every open form.
	''' </summary>
	Public Function isformloaded(theform As String) As Boolean

		For K = 0 To My.Application.OpenForms.Count - 1
			If My.Application.OpenForms(K).Name.ToLower = theform.ToLower Then

				Return True
			End If
		Next

		Return False
	End Function

	''' <summary>
	''' Returns the whole response body as one string. The user agent carries the application's
	''' major, minor and revision numbers. If anything throws, the function returns Nothing.
	''' </summary>
	Public Function downloadhtml(ByVal sURL As String) As String
		Try
			Dim oRequest As System.Net.HttpWebRequest = Nothing
			oRequest = DirectCast(HttpWebRequest.Create(sURL), System.Net.HttpWebRequest)
			oRequest.UserAgent = "CyneTia/" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & " (+http://www.cynetia.example/)"
			Dim oResponse As System.Net.HttpWebResponse = Nothing
			oResponse = DirectCast(oRequest.GetResponse(), System.Net.HttpWebResponse)
			Using oSr As New StreamReader(oResponse.GetResponseStream())
				downloadhtml = oSr.ReadToEnd()
			End Using

		Catch
		End Try
	End Function
	''' <summary>
	''' Takes the first installed font in a fixed order of preference, falls back to Arial, and
	''' always returns 12-point bold.
	''' </summary>
	Public Function bestFontReturn() As Font
		Dim bFont As String = String.Empty

		If fontInstalled("Lucida Sans Unicode") Then
			bFont = "Lucida Sans Unicode"
		Else
			If fontInstalled("Consolas") Then
				bFont = "Consolas"
			Else

				If fontInstalled("Trebuchet MS") Then
					bFont = "Trebuchet MS"
				Else

					If fontInstalled("Verdana") Then
						bFont = "Verdana"
					Else
						bFont = "Arial"
					End If
				End If
			End If
		End If
		Return New Font(bFont, 12, FontStyle.Bold)



	End Function
	''' <summary>
	''' Sets the same defaults that loadSettings writes when no settings file exists, and saves them
	''' at once.
	''' </summary>
	Public Sub resetToDefaults()
		programFont = bestFontReturn()
		printFont = bestFontReturn()
		gradingStrictness = 20
		showQuickStart = True
		showViewQuestions = False
		multipleChoice = True
		fillInBlank = False
		accentNotRequired = True
		enableVoice = True
		questionOrder = 1
		OBVATO.Global.QuickStart.BringToFront()
		language = "ENGLISH"

		saveSettings()

	End Sub

	''' <summary>
	''' The list shows each language's name without extension and uses the file path (or "ENGLISH")
	''' as the selected value.
	''' </summary>
	Public Sub loadLanguages(ByRef cBox As System.Windows.Forms.ListBox)
		Dim dTextList As New Dictionary(Of String, String)
		Try
			dTextList = getListOfLanguages(AppDomain.CurrentDomain.BaseDirectory & "\Text\")
			OBVATO.Global.ErrLog(NameOf(Module1) & " " & NameOf(loadLanguages), "Language list loaded")

		Catch
		End Try

		cBox.DisplayMember = "Value"
		cBox.ValueMember = "Key"
		cBox.DataSource = New BindingSource(dTextList, Nothing)

	End Sub
	''' <summary>
	''' "ENGLISH" is always the first entry, even when the directory cannot be read. The "LANGUAGE"
	''' test runs on the whole path, not only the file name.
	''' </summary>
	Public Function getListOfLanguages(cdir As String) As Dictionary(Of String, String)
		' returns a list of file names in the designated path with language in the file name
		' does not return those without
		Dim tempList As New Dictionary(Of String, String)
		tempList.Add("ENGLISH", "ENGLISH")
		Dim noExt As String
		Dim DotPos As Integer
		Try
			Dim allFiles As String() = Directory.GetFiles(cdir)
			Dim fileName As String = String.Empty
			For Each fileName In allFiles
				noExt = IO.Path.GetFileNameWithoutExtension(fileName)
				DotPos = noExt.IndexOf(".")
				If fileName.ToUpper.Contains("LANGUAGE") Then
					tempList.Add(fileName, noExt)
				End If
			Next
		Catch
		End Try
		Return tempList
	End Function

	''' <summary>
	''' GDI+ substitutes a default family when the requested one is missing, so a changed Name means
	''' the font is not installed. The comparison is case-sensitive.
	''' </summary>
	Public Function fontInstalled(ByVal fontName As String) As Boolean
		Dim temp As Boolean = False
		Try
			Dim font As Font = New Font(fontName, 12, FontStyle.Regular, GraphicsUnit.Pixel)
			If font.Name = fontName Then
				temp = True
			End If
		Catch
		End Try

		Return temp
	End Function

	''' <summary>
	''' cursorLocation is the count of characters kept before the insertion. For example, "abcd"
	''' with "X" at 2 gives "abXcd", and 0 puts the input in front.
	''' </summary>
	Public Function insertText(ByRef oldString As String, ByRef theInput As String, ByRef cursorLocation As Short) As String
		Dim temp As String = String.Empty

		Try
			temp = Mid(oldString, 1, cursorLocation) & theInput & Mid(oldString, cursorLocation + 1)
		Catch
		End Try
		Return temp
	End Function

	''' <summary>
	''' Clears every question record, then clears the file name, the times and, if it is open, the
	''' view-all form.
	''' </summary>
	Public Sub resetAll()
		Dim I As Short
		' timer problems
		startTime = Now  ' start from 0 time made up by correct and incorrect

		questionCount = 0 ' reset number of questions asked to 0 
		currentPos = 0
		lastAsked = 0  ' needed to prevent same question asked back to back
		mastered = 0  ' number of questions mastered set to 0
		needToSave = False


		For I = 1 To 3000
			list(I) = New question  ' reset all records
		Next

		OBVATO.Global.StudyForm.updateFileName(String.Empty)


		OBVATO.Global.StudyForm.calculateTimes()
		If isformloaded("frmViewAll") Then
			frmViewAll.refreshViewAll()
		End If



	End Sub

	''' <summary>
	''' Questions and answers stay as they are. Only the timer and the mastered count restart. Any
	''' error makes the function return False.
	''' </summary>
	Public Function resetStats() As Boolean
		' this routine resets stats -- preserving all questions and answers forever
		On Error GoTo errHandler
		startTime = Now  ' start from 0 time made up by correct and incorrect
		mastered = 0  ' number of questions mastered set to 0
		OBVATO.Global.StudyForm.calculateTimes()

		Return True

errHandler:
		Return False

	End Function
	
	''' <summary>
	''' When the character at wordWrapPos is not a space, the code looks back up to 10 characters
	''' for one. It moves printablePos back by the distance found and blanks the characters after
	''' that space. For example, "hello world" with wordWrapPos 9 finds the space at 6, subtracts 3
	''' and gives "hello    ld". If no space is found, nothing changes.
	''' </summary>
	Public Sub wordWrap(ByRef printablePos As Short, ByRef wordWrapPos As Short, ByRef fileString As String)
		Dim I, K As Object

		If Mid(fileString, wordWrapPos, 1) <> " " Then
			For I = 1 To 10
				If Mid(fileString, (wordWrapPos - I), 1) = " " Then
					printablePos = CShort(printablePos - I)
					For K = 1 To I
						If ((wordWrapPos - K + 1) >= 1) And ((wordWrapPos - K + 1) <= Len(fileString)) Then
							Mid(fileString, (wordWrapPos - K + 1), 1) = " "
						End If
					Next K
					Exit For
				End If
			Next I
		End If

	End Sub

	''' <summary>
	''' Spot is the 1-based position the inserted text will occupy, so "abcd" with "X" at 3 gives
	''' "abXcd".
	''' </summary>
	Public Function InsertString(ByRef x As Object, ByRef insertionString As Object, ByRef Spot As Object) As String
		Return Mid(x, 1, Spot - 1) & insertionString & Mid(x, Spot)
	End Function

	Function speechTextCleanup(ByRef inString As String) As String
		' returns outString
		Dim outString As String
		outString = inString
		duplicateRemover(outString, "..")
		speechTextCleanup = outString
	End Function

	''' <summary>
	''' Repeats the replacement until the length stops shrinking, because one pass leaves pairs
	''' behind. "...." becomes ".." and then ".".
	''' </summary>
	Public Sub duplicateRemover(ByRef cString As String, asString As String)
		Dim lengthBefore As Long = Len(cString)
		cString = cString.Replace(asString, Left(asString, 1))
		Do While lengthBefore > Len(cString)
			lengthBefore = Len(cString)
			cString = cString.Replace(asString, Left(asString, 1))
		Loop
	End Sub


	''' <summary>
	''' Reads the module's fields into frmOptions. Any other strictness value is reported and reset
	''' to 20.
	''' </summary>
	Public Sub setControls()


		Select Case gradingStrictness
			Case 0
				frmOptions._optTolerance_0.Checked = True
			Case 10
				frmOptions._optTolerance_1.Checked = True
			Case 15
				frmOptions._optTolerance_2.Checked = True
			Case 20
				frmOptions._optTolerance_3.Checked = True
			Case 25
				frmOptions._optTolerance_4.Checked = True
			Case 30
				frmOptions._optTolerance_5.Checked = True
			Case 40
				frmOptions._optTolerance_6.Checked = True
			Case Else
				MsgBox("Something wrong with program's grading strictness")
				gradingStrictness = 20
		End Select


		Select Case questionOrder
			Case 0
				frmOptions.rbForward.Checked = True
			Case 1
				frmOptions.rbRandom.Checked = True
		End Select

		' A True Boolean converts to -1, so negating it gives 1 (Checked), and False gives 0
		' (Unchecked).
		frmOptions.chkQuick.CheckState = -showQuickStart
		frmOptions.chkView.CheckState = -showViewQuestions
		frmOptions.chkMultipleChoice.CheckState = -multipleChoice
		frmOptions.chkFillInBlank.CheckState = -fillInBlank
		frmOptions.chkAccents.CheckState = -accentNotRequired
		Try
			Dim index As Long
			If language = "ENGLISH" Then
				index = frmOptions.lstLanguage.FindString("ENGLISH")
			Else
				' Looks up the list by the part of the file name before its first dot.
				' "Spanish.language.txt" becomes "Spanish". A name without a dot makes Substring
				' throw, and then no item is selected.
				Dim justName As String
				Dim pos As Integer
				justName = System.IO.Path.GetFileNameWithoutExtension(language)
				pos = justName.IndexOf(".")
				index = frmOptions.lstLanguage.FindString(justName.Substring(0, pos))
			End If
			frmOptions.lstLanguage.SetSelected(index, True)
		Catch
		End Try

	End Sub
	''' <summary>
	''' Reads frmOptions back into the fields, then reapplies fonts to the study form and, ignoring
	''' errors, to the view and edit forms.
	''' </summary>
	Public Sub applyChanges()


		Dim tempButton As Object
		Dim availableTol(6) As WrappingRadioButton
		availableTol(0) = frmOptions._optTolerance_0
		availableTol(1) = frmOptions._optTolerance_1
		availableTol(2) = frmOptions._optTolerance_2
		availableTol(3) = frmOptions._optTolerance_3
		availableTol(4) = frmOptions._optTolerance_4
		availableTol(5) = frmOptions._optTolerance_5
		availableTol(6) = frmOptions._optTolerance_6

		For Each tempButton In availableTol

			' Choose is 1-based, so button index 3 maps to 20 and index 6 maps to 40.
			If tempButton.Checked = True And tempButton.ToString <> String.Empty Then
				' The tolerance of each button is the one setControls checks it for.
				gradingStrictness = Choose(Array.IndexOf(availableTol, tempButton) + 1, 0, 10, 15, 20, 25, 30, 40)
			End If

		Next

		If frmOptions.rbForward.Checked = True Then
			questionOrder = 0
		ElseIf frmOptions.rbRandom.Checked = True Then
			questionOrder = 1
		End If

		' Unchecked converts to False and any other state to True.
		showQuickStart = frmOptions.chkQuick.CheckState
		showViewQuestions = frmOptions.chkView.CheckState
		multipleChoice = frmOptions.chkMultipleChoice.CheckState
		fillInBlank = frmOptions.chkFillInBlank.CheckState
		accentNotRequired = frmOptions.chkAccents.CheckState
		OBVATO.Global.StudyForm.applySettingsAndFonts()
		Try
			frmViewAll.applySettingsAndFonts()
		Catch
		End Try
		Try
			frmEditQuestions.txtQuestion.Font = programFont
			frmEditQuestions.txtQuestion.Refresh()
			frmEditQuestions.txtAnswer.Font = programFont
			frmEditQuestions.txtAnswer.Refresh()
		Catch
		End Try
		questionOrder = CShort(tempQuestionOrder)


		' The language is taken only while the second tab is selected.
		If frmOptions.tcOptions.SelectedIndex = 1 Then
			language = CType(frmOptions.lstLanguage.SelectedValue, String)
		End If



	End Sub


	''' <summary>
	''' Keeps each character that IsNumeric accepts on its own, so "a1b2" becomes "12".
	''' </summary>
	Public Function StripNonNumbers(ByVal s As String) As String

		Dim rValue As String = String.Empty

		For t As Integer = 0 To s.Length - 1

			If IsNumeric(s.Substring(t, 1)) Then
				rValue += s.Substring(t, 1)
			End If

		Next

		Return rValue

	End Function


	''' <summary>
	''' Writes one value per line to file number 1. The order must match the indexes loadSettings
	''' reads.
	''' </summary>
	Public Sub saveSettings()
		FileOpen(1, My.Application.Info.DirectoryPath + "\settings.dat", OpenMode.Output)
		PrintLine(1, convertFontToString(programFont))
		PrintLine(1, convertFontToString(printFont))
		PrintLine(1, gradingStrictness)
		PrintLine(1, showQuickStart)
		PrintLine(1, showViewQuestions)
		PrintLine(1, questionOrder)
		PrintLine(1, multipleChoice)
		PrintLine(1, fillInBlank)
		PrintLine(1, accentNotRequired)
		PrintLine(1, enableVoice)
		PrintLine(1, language)

		FileClose()
	End Sub

	''' <summary>
	''' If settings.dat is missing, it is first created with the defaults. The contents are then
	''' split on carriage returns and read by index from 0 to 10. On any error the fields read so
	''' far keep their new values, and the rest keep their old ones.
	''' </summary>
	Public Sub loadSettings()
		Dim file As String

		On Error GoTo errHandler

		Dim myFileInfo As New System.IO.FileInfo(My.Application.Info.DirectoryPath & "\settings.dat")
		If Not myFileInfo.Exists() Then
			FileOpen(1, My.Application.Info.DirectoryPath & "\settings.dat", OpenMode.Output)
			PrintLine(1, convertFontToString(bestFontReturn))
			PrintLine(1, convertFontToString(bestFontReturn))
			PrintLine(1, 20)
			PrintLine(1, True)
			PrintLine(1, False)
			PrintLine(1, 1)
			PrintLine(1, True)
			PrintLine(1, False)
			PrintLine(1, True)
			PrintLine(1, True)
			PrintLine(1, "ENGLISH")
			FileClose()
		End If

		file = GetFileContents(My.Application.Info.DirectoryPath & "\settings.dat", String.Empty)
		
		' Each PrintLine ends with CR LF, so every piece after the first begins with the leftover
		' line feed.
		Dim thingsNeedToLoad() As String = file.Split(Chr(13))
		
		programFont = convertFontFromString(thingsNeedToLoad(0))
		printFont = convertFontFromString(thingsNeedToLoad(1))
		gradingStrictness = CShort(thingsNeedToLoad(2))
		showQuickStart = Boolean.Parse(thingsNeedToLoad(3))
		showViewQuestions = Boolean.Parse(thingsNeedToLoad(4))
		questionOrder = CShort(thingsNeedToLoad(5))
		multipleChoice = Boolean.Parse(thingsNeedToLoad(6))
		fillInBlank = Boolean.Parse(thingsNeedToLoad(7))
		accentNotRequired = Boolean.Parse(thingsNeedToLoad(8))
		enableVoice = Boolean.Parse(thingsNeedToLoad(9))
		language = TrimAM(thingsNeedToLoad(10))

		FileClose()

		Return

errHandler:
		FileClose()

	End Sub


	''' <summary>
	''' Parses the string form produced by convertFontToString through the standard Font
	''' TypeConverter.
	''' </summary>
	Public Function convertFontFromString(ByVal fontText As String) As Font

		Dim typeConverter As TypeConverter = TypeDescriptor.GetConverter(GetType(Font))

		Return DirectCast(typeConverter.ConvertFromString(fontText), Font)

	End Function

	Public Function convertFontToString(ByVal theFont As Font) As String

		Dim typeConverter As TypeConverter = TypeDescriptor.GetConverter(GetType(Font))

		Return typeConverter.ConvertToString(theFont)

	End Function

#End Region

End Module
