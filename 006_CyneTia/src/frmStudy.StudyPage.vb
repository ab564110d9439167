' Runs the study screen: it picks how each question is answered, grades the typed or chosen
' answer, keeps per-question right, wrong and streak counters, and refreshes the mastery counts
' and time estimate. Grading always follows one order in btnNext_Click: check the answer, update
' the counters on list(currentPos), move currentPos with findNextQuestionToStudy, optionally read
' the new question aloud, then recompute the statistics in calculateTimes. The keyboard handlers
' check an option and then grade through that same method. The form's Load handler builds the
' shared state this code relies on, in order: the speech engine, activation, the tips, the
' question slots, the settings, and an optional file named on the command line.
Imports CyneTia.JC.Global
Imports SpeechLib
Imports Glass
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Math
Imports System.IO
Imports CoreClasses
Imports System.Threading
Imports System.Threading.Thread

Partial Friend Class frmStudy
    Inherits Form

#Region "Displaying Proper Layout"
    ''' <summary>
    ''' Shows either the text box or the multiple-choice frame and sets questionType to match. It
    ''' returns early when currentPos is zero or less, since questions are held in slots from 1
    ''' upward. When both mode flags are set, or neither is, the choice is random for each question.
    ''' </summary>
    Sub displayProperAnswerType()
        If currentPos <= 0 Then Exit Sub
        ' A question whose questionText equals its answer is always asked as fill-in-the-blank, whatever
        ' the mode settings.
        If list(currentPos).questionText = list(currentPos).answer Then
            questionType = questionTypeEnum.FillInTheBlank
            txtAnswer.Visible = True
            ufrMultiChoice.Visible = False
        ElseIf multipleChoice = True And fillInBlank = False Then
            txtAnswer.Visible = False
            ufrMultiChoice.Visible = True
            questionType = questionTypeEnum.MultipleChoice
        ElseIf multipleChoice = False And fillInBlank = True Then
            txtAnswer.Visible = True
            ufrMultiChoice.Visible = False
            questionType = questionTypeEnum.FillInTheBlank
        Else
            ' Rnd() returns a value in [0,1), so Int(Rnd()*2) is 0 or 1 and randomInt is 1 or 2,
            ' each about half the time; Randomize in Load makes the sequence differ between runs.
            Dim randomInt As Integer = Int(Rnd() * 2) + 1
            If randomInt = 1 Then
                txtAnswer.Visible = True
                ufrMultiChoice.Visible = False
                questionType = questionTypeEnum.FillInTheBlank
            Else
                ufrMultiChoice.Visible = True
                txtAnswer.Visible = False
                questionType = questionTypeEnum.MultipleChoice
            End If
        End If
    End Sub
#End Region
#Region "Closing forms"
    Private Sub closeAllForms()
        For Each frm As Form In My.Application.OpenForms.Cast(Of Form)().ToList()
            frm.Close()
        Next
    End Sub

    Private Sub btnAddQuestWelcome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddQuestWelcome.Click
        mnuViewAll.PerformClick()
    End Sub
#End Region
#Region "Next button"
    ''' <summary>
    ''' Hiding the question list and pumping messages lets it disappear before any dialog opens. An
    ''' empty answer changes no counters and just shows the question again. calculateTimes runs at
    ''' the end of every branch, including the two early-exit ones.
    ''' </summary>
    Public Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        frmViewAll.Hide()
        Application.DoEvents()
        'check for valid number of question
        If questionCount < 1 Then
            MsgBox("There are no questions in the currently loaded file. Load a file, then try again.")
            mnuViewAll.PerformClick()
        ElseIf txtAnswer.Text = String.Empty Then
            'check for valid answer
            MsgBox("Please enter an answer before proceeding")
            txtQuestion.Text = list(currentPos).questionText
            If txtAnswer.Visible = True Then txtAnswer.Focus()
        Else
            ' lastAsked must be captured here, because findNextQuestionToStudy below replaces
            ' currentPos.
            lastAsked = currentPos
            ' A local: the default instance My.Forms.frmCorrect takes only Nothing.
            Dim frmCorrect As frmCorrect

            ' The answer is judged before the skip check, so a question whose real answer is
            ' "Skip" is counted correct rather than skipped.
            If isCorrect(txtAnswer.Text, list(currentPos), accentNotRequired) Then 'if answer is right
                frmCorrect = New frmCorrect("Correct", "The question """ & dirtyString(list(currentPos).questionText) & """ has the answer """ & dirtyString(list(currentPos).answer))
                frmCorrect.ShowDialog()
                list(currentPos).timesRight = list(currentPos).timesRight + 1 ' Mark this as correct
                list(currentPos).streak = list(currentPos).streak + 1
            Else
                ' btnSkip_Click writes this literal; a skip breaks the streak but leaves
                ' timesWrong unchanged.
                If txtAnswer.Text = "Skip" Then
                    'here only as a fake way to skip the current question
                    frmCorrect = New frmCorrect("SKIPPING", "The question """ & dirtyString(list(currentPos).questionText) & """ has the answer """ & dirtyString(list(currentPos).answer) & """." & vbCrLf & vbCrLf & "You answered """ & txtAnswer.Text)
                    frmCorrect.ShowDialog()
                    list(currentPos).streak = 0
                Else
                    'answer is wrong
                    frmcorrect = New frmCorrect("Wrong", "The question """ & dirtyString(list(currentPos).questionText) & """ has the answer """ & dirtyString(list(currentPos).answer) & """." & vbCrLf & vbCrLf & "You answered """ & txtAnswer.Text)
                    frmCorrect.ShowDialog()
                    ' timesWrong only grows while it is below timesRight + 2. Example: two wrong
                    ' answers on a new question give timesRight 0 and timesWrong 2; a third miss
                    ' is not counted. Mastery (timesRight > timesWrong + 1) then needs four right
                    ' answers.
                    If list(currentPos).timesWrong < list(currentPos).timesRight + 2 Then list(currentPos).timesWrong = list(currentPos).timesWrong + 1
                    list(currentPos).streak = 0
                End If
            End If

            'make currentPos point to next question to study
            findNextQuestionToStudy()
            ' The voice reads the question that findNextQuestionToStudy just chose, not the one
            ' that was graded.
            If chkEnableVoice.Checked Then
                Call btnVoice_Click(btnVoice, New System.EventArgs)
            End If

            txtAnswer.Text = String.Empty
        End If
        Call calculateTimes()
    End Sub
#End Region
#Region "calculate times"
    ''' <summary>
    ''' A question counts as mastered when timesRight exceeds timesWrong + 1; for example, 3 right
    ''' and 1 wrong gives 3 &gt; 2. A question with exactly timesRight = timesWrong + 1, such as 2
    ''' right and 1 wrong, is one correct answer short and counts in tempCorrect.
    ''' </summary>
    Sub calculateTimes()
        mastered = 0
        Dim i As Integer
        For i = 1 To questionCount
            'get mastered count, done so later we can tell how much we have left to study
            If list(i).timesRight > list(i).timesWrong + 1 Then mastered = mastered + 1
        Next
        'check to see if we have mastered all
        If mastered = questionCount And haveMastered = False Then
            If questionCount > 0 Then
                haveMastered = True
                MsgBox("Congratulations. You have mastered all " & CInt(questionCount) & " questions.", MsgBoxStyle.OkOnly, "Congratulations")
            End If
        End If

        Dim tempCorrect As Long
        For i = 1 To questionCount
            'get correct count, done so later we can calculate the averag answer time
            If list(i).timesRight = list(i).timesWrong + 1 Then tempCorrect = tempCorrect + 1
        Next

        Dim tempInt As Long
        ' Elapsed whole seconds since startTime, which is set once during Load.
        Dim mnSeconds As Long = DateDiff("s", startTime, Now)
        lblMastered.Text = (CInt(mastered))
        lblStudying.Text = (CShort(questionCount - mastered))
        Dim avgSec As Long
        ' With nothing mastered or nearly mastered, the divisor is 0, so avgSec stays 0 and the
        ' estimate reads 0 minutes.
        If mastered + tempCorrect * 0.5 <> 0 Then
            ' Nearly mastered questions weigh half. Example: 600 s with 2 mastered and 2 correct
            ' gives 600/3 = 200 s each. With 10 questions, 8 remain, so 1600 s, which is 26.67
            ' minutes.
            avgSec = mnSeconds / (mastered + tempCorrect * 0.5)
        End If
        tempInt = avgSec * (CShort(questionCount - mastered))
        ' tempInt is a Long, so the two-decimal text FormatNumber returns is converted back and
        ' rounded; the 26.67 in the example above shows as "27 minutes".
        tempInt = FormatNumber(tempInt / 60, 2)
        lblEstimated.Text = tempInt & " minutes"
        lblCorrect.Text = tempCorrect
    End Sub
#End Region
#Region "mnu File Open"
    ''' <summary>
    ''' Splits the path at backslashes. For "C:\Sets\verbs.txt", filename becomes "verbs.txt" and
    ''' PartialPath becomes "C:\Sets\", keeping the trailing backslash. An empty string (a cancelled
    ''' dialog) clears both names. The title bar is updated in either case.
    ''' </summary>
    Sub updateFileName(ByRef passedString As String)
        defaultFilename = Nothing
        Dim tempString As String = String.Empty
        'was open cancelled?
        If passedString = String.Empty Then
            filename = String.Empty
            fullPath = String.Empty
        Else
            Dim Slices() As String = Strings.Split(passedString, "\")
            'Everything after the last backslash
            filename = Slices(UBound(Slices))
            fullPath = passedString
            filename = Strings.Left(filename, Len(filename))
            tempString = Strings.Left(tempString, Len(filename) - 1)
            PartialPath = Strings.Left(fullPath, Len(fullPath) - Len(filename))
        End If

        Me.Text = "CyneTia - " & filename & " - " & fullPath
    End Sub
#End Region
#Region "Findbestpath"
    ''' <summary>
    ''' Any runtime error in this function is passed over. When fullPath is already set, or is
    ''' Nothing, the function refreshes the name fields from fullPath and returns an empty string.
    ''' updateFileName treats Nothing as empty, so the names are cleared in that case.
    ''' </summary>
    Function findBestPath() As String
        On Error Resume Next
        ' Only an empty but non-Nothing path gets a suggested folder, tried in order: CyneTia
        ' under Documents, Documents, then the program folder.
        If fullPath = String.Empty And Not fullPath Is Nothing Then

            If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\CyneTia") Then
                findBestPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\CyneTia"
            ElseIf Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)) Then
                findBestPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Else
                findBestPath = My.Application.Info.DirectoryPath
            End If
        Else
            updateFileName(fullPath)
            findBestPath = String.Empty
        End If
    End Function
#End Region
#Region "Play answers"
    ''' <summary>
    ''' Runs only while the multiple-choice frame is visible. It first stops any speech in progress,
    ''' then calls speak once per option in order 1 to 4, each as "Option n: " followed by the
    ''' cleaned option text.
    ''' </summary>
    Private Sub btnPlayAnswers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayAnswers.Click
        Dim optionNumber As Integer
        If ufrMultiChoice.Visible Then
            If Not clsSpeech.speech Is Nothing Then
                clsSpeech.stopSpeak()
            End If
            ' The array holds Object, so the For Each casts each element; all four entries must be
            ' WrappingRadioButton.
            Dim rb() As Object = {rbOption1, rbOption2, rbOption3, rbOption4}
            For Each item As WrappingRadioButton In rb
                optionNumber = optionNumber + 1
                If Not clsSpeech.speech Is Nothing Then
                    clsSpeech.speak(dirtyString("Option " & optionNumber & ": " & speechTextCleanup(item.Text)))
                End If
            Next
        End If
    End Sub
#End Region
#Region "Processing controls"
    ''' <summary>
    ''' Character codes 49 to 52 are the digits '1' to '4'. Each one checks the matching option and
    ''' grades it at once. Only a code of 0 is marked handled.
    ''' </summary>
    Private Sub rbOption_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim keyPressed As Int16 = Asc(e.KeyChar)
        If keyPressed = 49 Then
            rbOption1.Checked = True
            Call btnNext_Click(btnNext, New System.EventArgs)
        ElseIf keyPressed = 50 Then
            rbOption2.Checked = True
            Call btnNext_Click(btnNext, New System.EventArgs)
        ElseIf keyPressed = 51 Then
            rbOption3.Checked = True
            Call btnNext_Click(btnNext, New System.EventArgs)
        ElseIf keyPressed = 52 Then
            rbOption4.Checked = True
            Call btnNext_Click(btnNext, New System.EventArgs)
        End If
        If keyPressed = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region
#Region "btnVoice_Click"
    ''' <summary>
    ''' Stops earlier speech, then reads the current question. It does nothing when voice is off, no
    ''' question is selected, or the speech engine failed to load in Load.
    ''' </summary>
    Private Sub btnVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoice.Click
        If currentPos > 0 And chkEnableVoice.Checked Then
            If clsSpeech.speech Is Nothing Then Exit Sub
            Dim tempString As String = (dirtyString(list(currentPos).questionText))
            tempString = speechTextCleanup(tempString)
            clsSpeech.stopSpeak()
            clsSpeech.speak(tempString)
        End If
    End Sub
#End Region
#Region "Checked changed voice"
    ''' <summary>
    ''' CheckState converts to Boolean as Unchecked → False and Checked or Indeterminate → True.
    ''' Settings are saved only while the form is visible, so changes made to the box before the
    ''' form is shown are not written back.
    ''' </summary>
    Private Sub chkEnableVoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableVoice.CheckedChanged
        btnVoice.Visible = chkEnableVoice.CheckState
        enableVoice = chkEnableVoice.CheckState
        If Not clsSpeech.speech Is Nothing Then
            clsSpeech.stopSpeak()
        End If
        If Me.Visible = True Then saveSettings()
        btnPlayAnswers.Visible = chkEnableVoice.CheckState
    End Sub
#End Region
#Region "Back calls"
    Private Sub btnBrowseForFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuOpen.PerformClick()
    End Sub

    ''' <summary>
    ''' Grading goes through btnNext_Click, so the skip branch there handles the counters and the
    ''' move to the next question.
    ''' </summary>
    Private Sub btnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.Click
        txtAnswer.Text = "Skip"
        btnNext_Click(btnNext, New System.EventArgs)
    End Sub
#End Region
#Region "printing"
    Private Sub printOutMultipleChoice()

    End Sub

    Private Sub printGenericQuest()

    End Sub

    Private Sub ShowVisual()
        MsgBox(GetLines("The quick brown fox jumps over the lazy dog.", 2))
    End Sub
#End Region
#Region "Lockout interface"
    ''' <summary>
    ''' Sets every GlassButton on the QuickStart form to the opposite of lockOut. The "No file
    ''' loaded." text is set whatever lockOut is, and because errors are passed over, it is set even
    ''' if QuickStart cannot be read.
    ''' </summary>
    Sub lockOutInterface(ByVal lockOut As Boolean)
        On Error Resume Next
        For Each ctl As Control In Me.Controls
        Next
        For Each ctl As Control In Global.CyneTia.JC.Global.QuickStart.Controls
            If TypeOf (ctl) Is GlassButton Then
                ctl.Enabled = Not lockOut
            End If
        Next
        Me.txtQuestion.Text = "No file loaded."
    End Sub
#End Region
#Region "FormClosing"
    ''' <summary>
    ''' A system shutdown or a Task Manager close saves without asking, since no one can answer a
    ''' dialog then. Any other close asks first. e.Cancel is never set, so the form closes whatever
    ''' the answer.
    ''' </summary>
    Private Sub frmStudy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.WindowsShutDown Or e.CloseReason = CloseReason.TaskManagerClosing Then
            If needToSave = True Then
                autoSave()
            End If

        Else
            If needToSave = True Then
                If MessageBox.Show("There are unsaved changes in your file. Would you like to save your file before closing?", "Unsaved changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    autoSave()
                End If
            End If

        End If
        Try
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' With KeyUp below, this keeps the main menu visible only while a key is held down on the
    ''' form.
    ''' </summary>
    Private Sub frmStudy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.MainMenu1.Visible = True
    End Sub
#End Region

    Private Sub frmStudy_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Me.MainMenu1.Visible = False
    End Sub
#Region "Form load"
    ''' <summary>
    ''' Load order matters: the question slots are created before loadSettings and before any
    ''' command-line file is loaded. clsSpeech.speech is either a live object or Nothing, and every
    ''' speech caller in this form checks for Nothing. Failures in the activation step close the
    ''' form before the rest of startup runs.
    ''' </summary>
    Private Sub frmStudy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Global.CyneTia.JC.Global.ErrLog("Loading starting", "CyneTiaLoad")
        Try
            Global.CyneTia.JC.Global.SplashScreen = New frmSplash
            Global.CyneTia.JC.Global.SplashScreen.Show()
            CurrentUpdater = New stxUpdater(My.Settings.UpdateURL, 25, Path.GetTempPath() & "CyneTiaUpdate.php", "A new version of CyneTia is available. Download and install it now?")
            Global.CyneTia.JC.Global.ErrLog("Loaded updater", "CyneTiaLoad")
        Catch ex As Exception
            clsSpeech.speech = Nothing
            Global.CyneTia.JC.Global.ErrLog("Voice failed to load. " & ex.Message, "CyneTiaLoad")
        End Try

        Try
            ' The speech COM class is created from its CLSID at run time; any failure, or a system
            ' without COM (creating it there would abort the runtime), leaves speech as Nothing.
            Dim ComLibrary = New Guid("B2714EB6-1CD0-4271-8AD8-0C639654A373")
            Dim comType As Type = System.Type.GetTypeFromCLSID(ComLibrary)
            If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Throw New PlatformNotSupportedException("No COM here.")
            clsSpeech.speech = Activator.CreateInstance(comType)
            clsSpeech.stopSpeak()
            Global.CyneTia.JC.Global.ErrLog("Loaded voice.", "CyneTiaLoad")
        Catch
            clsSpeech.speech = Nothing
            Global.CyneTia.JC.Global.ErrLog("Error loading voice during final load. ", "CyneTiaLoad")
        End Try
        Try
            SettingsForms.Add(Me)
            ' Turns off the check that makes the framework throw when a control is touched from a
            ' thread other than its own.
            Control.CheckForIllegalCrossThreadCalls = False
            Global.CyneTia.JC.Global.ErrLog("Changed cross thread calls.", "CyneTiaLoad")
            '#show tabcontrol for mainform
            Try
                Global.CyneTia.JC.Global.ErrLog("set study tab.", "CyneTiaLoad")
                Me.TabControl1.SelectedTab = Me.TabControl1.TabPages("TabPage2")
            Catch Ex As Exception
                Global.CyneTia.JC.Global.ErrLog("get study tab: " & Ex.Message, "CyneTiaLoad")
            End Try
            Application.DoEvents()
            Global.CyneTia.JC.Global.ErrLog("Creating serialization object.", "CyneTiaLoad")

            Try
                ' Failing to create ActivationInfo is fatal: the user is told, the form closes,
                ' and Exit Sub skips the rest of startup.
                Global.CyneTia.JC.Global.ActivationInfo = New ActInfo
                Global.CyneTia.JC.Global.ErrLog("Created object.", "CyneTiaLoad")
            Catch Ex As Exception
                Global.CyneTia.JC.Global.ErrLog("Failed to create serialization object. " & Ex.Message, "CyneTiaLoad")
                MsgBox("Your settings have failed to load. CyneTia must close. Please try again. If the error persists, contact support@helpdesk.example or tweet us @helpdesk")
                Me.Close()
                Exit Sub
            End Try

            Global.CyneTia.JC.Global.StudyForm = Me
            Global.CyneTia.JC.Global.ErrLog("created form assignment", "CyneTiaLoad")
            Try
                Global.CyneTia.JC.Global.QuickStart = New frmQuickStart
                Global.CyneTia.JC.Global.ErrLog("Loaded quickstart", "CyneTiaLoad")
            Catch Ex As Exception
                Global.CyneTia.JC.Global.ErrLog("Failed to load quickstart. " & Ex.Message, "CyneTiaLoad")
            End Try
            Global.CyneTia.JC.Global.ErrLog("Loaded quickstart outside the catch", "CyneTiaLoad")
            Try
                Global.CyneTia.JC.Global.ErrLog("Loading activation component", "CyneTiaLoad")
                ' If activation reports not activated, End stops the process at once, without the
                ' normal closing steps. An exception here instead closes the form and leaves Load.
                ActivationSystem = New Activation("YOUR_APP_ID", 1, 2, "CyneTia", Me.Icon, My.Settings.ActivationServers, Application.StartupPath & "\", "CYNETIA-ACTIVATION", frmSplash, True, True)
                ActivationSystem.ConnectivityCheckURL = My.Settings.ConnectivityCheckURL

                Global.CyneTia.JC.Global.SplashScreen.Hide()
                Global.CyneTia.JC.Global.ErrLog("Finished loading activation component.", "CyneTiaLoad")
                If ActivationSystem.Activated = False Then
                    Global.CyneTia.JC.Global.ErrLog("Closing form: 1", "CyneTiaLoad")
                    End
                End If
                Global.CyneTia.JC.Global.ErrLog("Loaded activation.", "CyneTiaLoad")
            Catch Ex As Exception
                Global.CyneTia.JC.Global.ErrLog("Failed to load activation: " & Ex.Message, "CyneTiaLoad")
                Me.Close()
                Exit Sub
            End Try


            ' Only trial copies keep the registration menu and these two buttons visible.
            If ActivationSystem.isTrial = False Then
                Me.mnuRegister.Visible = False
                Me.Button1.Visible = False
                Me.btnGetAllLanguagesScript.Visible = False
            End If

            ' Seeds Rnd, which displayProperAnswerType uses to pick a random answer type.
            Randomize()
            isValidActivation = True

            'Tips
            If clsTips.loadTipsFile(My.Application.Info.DirectoryPath & "\" & clsTips.tip_file) = False Then
                Me.txtTip.Text = "The tips file """ & clsTips.tip_file & """ couldn't be loaded, make sure that """ & clsTips.tip_file & """ is in your installdirectory."
            Else
                Me.txtTip.Text = "Tip: " & clsTips.GetNextTip
            End If
            Me.tmrTip.Enabled = True


            programFontSize = 12
            mazeMap = New mapClass
            needToSave = False
            ' Slots 1 to 3000 each get a question object, and slot 0 is left alone, which matches
            ' the 1-based loops and the currentPos > 0 checks.
            For y As Int16 = 1 To 3000
                'initialize question array
                list(y) = New question
            Next

            'load settings
            Call loadSettings()
            Global.CyneTia.JC.Global.SplashScreen.Close()

            'check to see if it's the first time running CyneTia
            If fileManipulation.isFirstTime(My.Application.Info.DirectoryPath & "\Settings.ini") = True Then
                resetToDefaults()
                frmLanguageChooser.ShowDialog()
            End If

            If showQuickStart = True Then QuickStart.Show()

            If showViewQuestions = True Then frmViewAll.Show()

            applySettingsAndFonts()

            'initialize timer variables
            startTime = Now
            'setup: show certain controls
            TabControl1.SelectTab(TabPage2)

            'programmatically open file depending on command line argument (used for faster loading)
            Dim file As String = Command()

            ' Command() returns the whole argument string, and removing the quotes lets a quoted
            ' path with spaces load. For example, "C:\My Sets\a.txt" becomes C:\My Sets\a.txt.
            ' currentPos is set to 1 before the next question is chosen. Any error shows a message
            ' and startup continues.
            If file <> String.Empty Then
                Try
                    file = Replace(file, """", String.Empty)
                    loadStudyFile(file)
                    currentPos = 1 'optimization
                    QuickStart.checkQuestionCount()
                    findNextQuestionToStudy()
                Catch
                    MsgBox("There was a problem loading: " & file & ". Either check to make sure the application is associated with CyneTia and if it isn't the problem, make sure the file location still exists.")
                End Try
            End If

            QuickStart.enableButtons(False)

            Global.CyneTia.JC.Global.SplashScreen.Close()

            translateLanguage(Me, Me.ToolTip1)
            setSystemFontRecursive(SystemFonts.MessageBoxFont, Me)
            ' Calling the resize handler once with no sender lays out the controls before the form
            ' is first shown.
            frmStudy_Resize(Nothing, Nothing)

            Me.Show()
        Catch ex As Exception
            ' Any error not caught above offers the help forum, logs the message, then closes the
            ' form and ends the process.
            Dim retVal As MsgBoxResult = MsgBox("Critical error on start, do you want to browse our forum for help and solutions?", MsgBoxStyle.YesNo)
            Global.CyneTia.JC.Global.ErrLog("Critical error on start.. " & ex.Message, "CyneTiaLoad")
            If retVal = MsgBoxResult.Yes Then
                Process.Start("https://help.example/forum")
            End If
            Me.Close()
            End
        End Try
        txtSearch.Focus()
    End Sub
#End Region

#Region "Resize Multiple choice controls"
    ''' <summary>
    ''' Stacks the options with 6 pixels between them, using each option's current height, so
    ''' wrapped long text pushes the later options down. Each number label is placed at top +
    ''' height/2 − 11; an option 40 pixels tall puts its label 9 pixels below the option's top.
    ''' </summary>
    Sub resizeMultipleAnswers()
        rbOption2.Top = rbOption1.Top + rbOption1.Height + 6
        rbOption3.Top = rbOption2.Top + rbOption2.Height + 6
        rbOption4.Top = rbOption3.Top + rbOption3.Height + 6

        _lblNumber_0.Top = rbOption1.Top + (rbOption1.Height / 2 - 11)
        _lblNumber_1.Top = rbOption2.Top + (rbOption2.Height / 2 - 11)
        _lblNumber_2.Top = rbOption3.Top + (rbOption3.Height / 2 - 11)
        _lblNumber_3.Top = rbOption4.Top + (rbOption4.Height / 2 - 11)

        fixRTL(rbOption1)
        fixRTL(rbOption2)
        fixRTL(rbOption3)
        fixRTL(rbOption4)
    End Sub
#End Region

#Region "Processing keydown"
    ''' <summary>
    ''' The top-row or keypad digits 1 to 4 check the matching option and grade it immediately.
    ''' Enter grades only when the focused option is already checked, and it does so through
    ''' btnNext.PerformClick.
    ''' </summary>
    Private Sub rbOption_KeypressDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbOption1.KeyDown, rbOption2.KeyDown, rbOption3.KeyDown, rbOption4.KeyDown
        If e.KeyCode = Keys.D1 Or e.KeyCode = Keys.NumPad1 Then
            rbOption1.Checked = True
            btnNext_Click(sender, e)
        End If

        If e.KeyCode = Keys.D2 Or e.KeyCode = Keys.NumPad2 Then
            rbOption2.Checked = True
            btnNext_Click(sender, e)
        End If

        If e.KeyCode = Keys.D3 Or e.KeyCode = Keys.NumPad3 Then
            rbOption3.Checked = True
            btnNext_Click(sender, e)
        End If

        If e.KeyCode = Keys.D4 Or e.KeyCode = Keys.NumPad4 Then
            rbOption4.Checked = True
            btnNext_Click(sender, e)
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            If CType(sender, WrappingRadioButton).Checked = True Then
                btnNext.PerformClick()
            End If
        End If
    End Sub
#End Region
#Region "Applysetingsandfonts"
    ''' <summary>
    ''' Gives the same programFont to the four options, the question and answer boxes, and the tip
    ''' box.
    ''' </summary>
    Sub applySettingsAndFonts()
        Dim rb() As Object = {rbOption1, rbOption2, rbOption3, rbOption4}
        For Each item As WrappingRadioButton In rb
            item.Font = programFont
        Next

        txtQuestion.Font = programFont
        txtAnswer.Font = programFont

        txtQuestion.Font = programFont
        txtAnswer.Font = programFont

        txtTip.Font = programFont
    End Sub
#End Region
#Region "mnuFileOpen"
    Private Sub mnuFileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Call loadStudyFile(String.Empty) 'argument is blank, so Public Function loadFile will open a gui to get file path
    End Sub
#End Region

End Class
