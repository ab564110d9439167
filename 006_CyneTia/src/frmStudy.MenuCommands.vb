' Runs the study window's file menu, toolbar buttons, timers and launchers for games and tools,
' all working on the shared question list (list, questionCount) and the unsaved-changes flag
' needToSave. Opening a file and starting a new list both ask to save, call autoSave if the user
' agrees, then call resetAll before anything else changes. Saving calls autoSave directly when the
' list has a filename and otherwise goes through Save As. Save As, export and study-sheet output
' each take a default name, add an extension when the name has no dot, and ask before overwriting
' an existing file. Most jcb toolbar handlers just forward to a menu handler, either directly or
' through PerformClick.
Imports System.IO
Partial Friend Class frmStudy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts tmrAutoSave ticks since the last timed save; it is reset to zero after each save.
    ''' </summary>
    Dim refreshCount As Integer

    ''' <summary>
    ''' Loads a study list from path e, or asks for a path with the open dialog when e is empty. It
    ''' then positions the study view on question 1 of whatever list is loaded afterwards.
    ''' </summary>
    Public Sub loadStudyFile(Optional ByVal e As String = "")
        Try
            Dim answer As Integer
            ' The path is worked out before any prompt, so the open dialog starts at
            ' findBestPath's folder.
            Dim startPath As String = findBestPath()
            ' With no unsaved changes, answer stays 1 and loading goes ahead without asking.
            answer = 1

            ' MsgBox returns 1 for OK and 2 for Cancel, so answer = 1 means save and continue;
            ' Cancel leaves the current list loaded.
            If needToSave = True Then answer = MsgBox("Would you like to save your changes?", MsgBoxStyle.OkCancel)
            If answer = 1 Then
                ' The old list is written out here, before resetAll below clears it.
                If needToSave Then autoSave()
                ' get file name.
                If e = "" Then
                    ' An empty result from the dialog skips the load block below, so the current
                    ' list stays loaded.
                    e = openDialog(startPath, "Open a file", Extension)
                End If
                If e <> "" Then
                    ' Clears the previous list first, so the loader starts from an empty state.
                    resetAll()                                                      ' reset arrays.
                    ' Restarts the session clock for the newly opened list.
                    startTime = Now
                    ' isUnicodeStxFile reads the whole file to pick a loader: openUnicode if the
                    ' markers are found, loadFile otherwise.
                    If isUnicodeStxFile(e) = True Then
                        openUnicode(e)                                              ' open the data file.
                    Else
                        loadFile(e)
                    End If
                    ' The new name is recorded only after the load has returned without an
                    ' exception.
                    updateFileName(e)                                            ' pass new file name.
                End If
            End If
            ' This runs even when the user cancelled or picked no file, so the list that is still
            ' loaded gets refreshed. With zero questions, only the question box is cleared.
            If questionCount >= 1 Then
                ' Questions are indexed from 1; every loop in this file runs 1 To questionCount.
                currentPos = 1                                                          ' start on question 1
                jc.QuickStart.checkQuestionCount()
                findNextQuestionToStudy()                                              ' find next question.
                frmViewAll.refreshViewAll()
                calculateTimes()
                ' Voice playback starts by simulating a click on btnVoice, so it behaves the same
                ' as a manual click.
                If chkEnableVoice.Checked Then btnVoice.PerformClick()
            Else
                ' display nothing 
                txtQuestion.Text = ""
            End If
        Catch ex As Exception
            ' Any failure is logged with this method's name and a generic message is shown.
            ' Whatever resetAll or the loader had already changed stays as it is.
            jc.ErrLog(ex.Message, "frmStudy.loadStudyFile")
            MsgBox("Could not open file")
        End Try

    End Sub

    ' ***********************************************************************************
    ' Purpose:  Determine if the file is Unicode
    ' ***********************************************************************************
    Public Function isUnicodeStxFile(ByVal e As String) As Boolean
        ' Returns True when at least one marked section is found in the file's text, and False
        ' otherwise.
        Dim returnValue As Boolean = False
        Dim markCount As Integer = 0
        Dim size As Long

        ' The whole file is read into one string; a missing or unreadable file throws back to the
        ' caller.
        Dim s As String = My.Computer.FileSystem.ReadAllText(e)
        Dim startMark As String = c.ar(-1384899544)
        Dim endMark As String = c.ar(-1384899525)
        ' Only markCount, as set by extractText, decides the result; size is not read after the
        ' call.
        extractText(s, startMark, endMark, markCount, size)
        ' if it's a file with instructor markings, probably an Unicode file.
        If markCount > 0 Then returnValue = True
        Return returnValue
    End Function

    ''' <summary>
    ''' Show alone may leave an already open window behind others, so Focus follows it.
    ''' </summary>
    Public Sub mnuViewAll_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles mnuViewAll.Click
        frmViewAll.Show()
        frmViewAll.Focus()
    End Sub

    ' Video game/ maze
    Private Sub mnuMaze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMaze.Click
        ' The view-all form is hidden first and shown again only when the list is too short to
        ' play.
        frmViewAll.Hide()
        ' Three or fewer questions, for example 3, shows the message, hides the maze and sends the
        ' user to the view-all form to add more.
        If questionCount < 4 Then
            MsgBox("You must enter a minimum of 4 questions to start studying." & vbCrLf & "NOTE: Click the Add tab below to add additional questions.")
            frmMaze.Hide()
            frmViewAll.Show()
            frmViewAll.BringToFront()
        Else
            frmMaze.Show()
            frmMaze.BringToFront()
        End If
    End Sub

    Public Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.Show()
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' A list with no file name goes through the Save As dialog.
        ' mnuSaveAs_Click copies filename into defaultFilename, so a named list is still
        ' saved directly after a Save As.
        If defaultFilename <> "" And filename = "" Then
            mnuSaveAs.PerformClick()
            Return

        End If
        ' With a known file name the list is saved in place and the unsaved flag is cleared.
        ' Without one, Save As takes over.
        If filename <> "" Then
            autoSave()
            ' needToSave is what loadStudyFile and mnuNew_Click check before asking to save.
            needToSave = False
        Else
            mnuSaveAs.PerformClick()
        End If
    End Sub

    ' Code for the file Save as... Menu item.
    Public Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        ' Any runtime error jumps to the label at the end, which reports it unless it is "pathname
        ' too long".
        On Error GoTo theEnd_mnuSaveAs_Click
        Dim answer As Integer
        Dim saveName As String
        Dim startPath As String = findBestPath()
        ' The current file name becomes the dialog's suggested name.
        If filename <> "" Then defaultFilename = filename
        saveName = saveDialog(startPath, defaultFilename, ".stx")                                       ' get file name.
        If saveName <> "" Then
            ' insertText is given Len(saveName) as its position, so a name with no dot such as
            ' "notes" gets Extension added after its last character.
            If InStr(1, saveName, ".") < 1 Then saveName = insertText(saveName, Extension, Len(saveName))    ' if there is no dot add .stx extension.
            ' answer stays 1 for a new file, so only an existing file triggers the overwrite
            ' question.
            answer = 1
            Dim file As New System.IO.FileInfo(saveName)
            If file.Exists = True Then answer = MsgBox("File exists" & vbCrLf & saveName & " ... overwrite?", MsgBoxStyle.OkCancel)
            If answer = 1 Then
                needToSave = False                                                              ' reset flag.
                ' Both sides are uppercased for the check, so "quiz.Txt" matches too. The whole
                ' path is then uppercased, so "C:\Data\quiz.txt" becomes "C:\DATA\QUIZ.STX".
                If InStr(UCase(saveName), ".TXT", Microsoft.VisualBasic.CompareMethod.Binary) Or InStr(UCase(saveName), ".CSV", Microsoft.VisualBasic.CompareMethod.Binary) Then
                    MsgBox("Save As File name can not include extensions .txt, or .csv, changing extension to.stx ")
                    saveName = UCase(saveName)
                    saveName = Replace(saveName, ".CSV", ".STX", 1, -1, CompareMethod.Binary)
                    saveName = Replace(saveName, ".TXT", ".STX", 1, -1, CompareMethod.Binary)
                End If
                ' The file is always written by saveUnicodeNew, so whatever isUnicodeStxFile
                ' checks for decides how it loads later.
                saveUnicodeNew(saveName)                                                              ' save question list and other information in the data file.
                Me.previousSaveFullPath = saveName
                ' Recording the name makes the next plain Save write to this file directly.
                updateFileName(saveName)
            End If
        End If
        Return
theEnd_mnuSaveAs_Click:
        If Err.Description <> "pathname too long" Then MsgBox(Err.Description)
    End Sub

    ' Displays the options menu.
    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        frmOptions.Show()
        frmOptions.BringToFront()
    End Sub

    ''' <summary>
    ''' Follows the same prompt as loadStudyFile. Cancel keeps the list as it is, but the
    ''' quick-start count check still runs.
    ''' </summary>
    Public Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        Dim answer As Integer = 1
        If needToSave = True Then answer = MsgBox("Would you like to save your changes?", MsgBoxStyle.OkCancel)
        If answer = 1 Then
            If needToSave Then autoSave()
            resetAll()
            txtQuestion.Text = ""
            studyNotes = ""
        End If
        jc.QuickStart.checkQuestionCount()
    End Sub
    ''' <summary>
    ''' Starts an empty list, then opens the view-all form so questions can be added.
    ''' </summary>
    Private Sub jcbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbNew.Click
        mnuNew_Click(sender, e)
        mnuViewAll.PerformClick()
    End Sub

    Private Sub jcbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbOpen.Click
        mnuFileOpen_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Closing a list is the same as starting a new one, including the save prompt.
    ''' </summary>
    Private Sub jcbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbClose.Click
        mnuNew.PerformClick()
    End Sub

    Private Sub jcbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbSave.Click
        mnuSave_Click(sender, e)
    End Sub

    Private Sub jcbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbImport.Click
        mnuImport.PerformClick()
    End Sub

    Private Sub jcbOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbOptions.Click
        mnuOptions_Click(sender, e)
    End Sub
    Private Sub jcbShared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbShared.Click

        ' A new search window is created on every click.
        Dim search As New frmContentSearch
        search.Show()
    End Sub
    Private Sub jcbReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbReverse.Click
        mnuSwitch_Click(sender, e)
    End Sub
    Private Sub jcbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbReset.Click
        mnuResetMastered.PerformClick()
    End Sub
    Private Sub jcbAddedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbAddedit.Click
        mnuViewAll.PerformClick()
    End Sub
    ''' <summary>
    ''' Handles all four option buttons. It copies the sender's text into txtAnswer and sets that
    ''' button's right-to-left layout from IsStringRTL.
    ''' </summary>
    Private Sub RadioButton_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOption1.CheckedChanged, rbOption4.CheckedChanged, rbOption3.CheckedChanged, rbOption2.CheckedChanged
        txtAnswer.Text = CType(sender, WrappingRadioButton).Text
        Dim z As Control = CType(sender, WrappingRadioButton)
        If IsStringRTL(z.Text) = True Then
            z.RightToLeft = RightToLeft.Yes
        Else
            z.RightToLeft = RightToLeft.No
        End If
    End Sub

    Private Sub jcbMaze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbMaze.Click
        ' Video game
        mnuMaze_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Uses the same four-question minimum and fallback to view-all as the maze.
    ''' </summary>
    Private Sub mnuDecity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDecity.Click
        frmViewAll.Hide()
        If questionCount < 4 Then
            MsgBox("You must enter a minimum of 4 questions to start studying." & vbCrLf & "NOTE: Click the Add tab below to add additional questions.")
            frmDecity.Hide()
            frmViewAll.Show()
        Else
            frmDecity.Show()
            frmDecity.BringToFront()
        End If

    End Sub

    ' Display the Trivia form.
    Public Sub mnuTrivia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrivia.Click
        ' Trivia runs as a modal dialog while this form is hidden. It is disposed after it closes,
        ' then this form is shown again and view-all is hidden again.
        frmViewAll.Hide()

        Dim frmTrivia As New frmTrivia

        Me.Hide()
        frmTrivia.ShowDialog()
        frmTrivia.Dispose()
        Me.Show()
        frmViewAll.Hide()

    End Sub


    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub
    'Display the view all tab
    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        mnuViewAll.PerformClick()
    End Sub

    ' Display the Import form.
    Public Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        frmInportColumns.Show()
    End Sub

    ' Reverse the question and answer.
    Public Sub mnuSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSwitch.Click
        ' Swaps questionText and answer on every question, marks the list as changed, and
        ' refreshes the study and view-all displays.
        Dim answer As Integer
        answer = MsgBox("Switching the Question with the Answer. " & vbNewLine & "Do you want to continue?", MsgBoxStyle.OkCancel)
        If answer = 1 Then
            ' With no questions, nothing is swapped and needToSave is left unchanged.
            If questionCount > 0 Then
                needToSave = True
                Dim X As Integer
                Dim temp As String
                For X = 1 To questionCount
                    temp = list(X).questionText
                    list(X).questionText = list(X).answer
                    list(X).answer = temp
                Next X
                ' The next question is picked again because the text of every question has
                ' changed.
                findNextQuestionToStudy()
                frmViewAll.refreshViewAll()
                mnuViewAll.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, sets timesRight and timesWrong to 0 for every question, then calls
    ''' resetStats.
    ''' </summary>
    Public Sub mnuResetMastered_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetMastered.Click
        Dim answer As Integer
        answer = MsgBox("Do you wish to reset the statistics?" & vbNewLine & "NOTE: All statistics will be cleared if you confirm this request.", MsgBoxStyle.OkCancel)
        If answer = 1 Then
            Dim X As Integer
            For X = 1 To questionCount
                list(X).timesRight = 0
                list(X).timesWrong = 0
            Next
            resetStats()

        End If
    End Sub

    Public Sub mnuFlashCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlashCard.Click
        ' Flash cards need at least 2 questions; with 0 or 1 the user is sent to the view-all
        ' form.
        If questionCount < 2 Then
            MsgBox("You must have 2 or more questions to use Flash Cards")
            frmViewAll.Show()
            frmViewAll.BringToFront()
        Else
            frmFlashcards.Show()
            frmFlashcards.BringToFront()
        End If
    End Sub
    Private Sub jcbFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbFlash.Click
        mnuFlashCard.PerformClick()
    End Sub

    Private Sub tmrTimes_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimes.Tick
        calculateTimes()
    End Sub

    Private Sub tmrAutoSave_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoSave.Tick
        ' Counting from zero, ticks 1 to 5 only increase the counter; tick 6 passes the > 5 test,
        ' runs autoSave and starts the count again. This happens whether or not needToSave is set.
        refreshCount += 1
        If refreshCount > 5 Then
            autoSave()
            refreshCount = 0
        End If
    End Sub
    'tip layer
    Private Sub tmrTip_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTip.Tick
        ' Disabling the timer makes the tip hide only once per time the timer is started.
        txtTip.Visible = False
        tmrTip.Enabled = False
    End Sub
    ''' <summary>
    ''' Right-to-left layout is re-evaluated each time the question text changes.
    ''' </summary>
    Private Sub TXTvb2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuestion.TextChanged
        fixRTL(txtQuestion)


    End Sub

    Public Sub jcbWebMC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbWebMC.Click
        ' The web multiple-choice button runs the same handler as the generate-multiple menu item.
        mnuGenerateMultiple_Click(sender, e)

    End Sub

    Private Sub jcbMutipleChoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbMutipleChoice.Click
        mnuSaveMultipleChoice.PerformClick()
    End Sub
    ''' <summary>
    ''' Uses the same four-question minimum and fallback to view-all as the other games.
    ''' </summary>
    Public Sub mnuYourGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuYourGame.Click
        frmViewAll.Hide()
        If questionCount < 4 Then
            MsgBox("You must enter a minimum of 4 questions to start studying." & vbCrLf & "NOTE: Click the Add tab below to add additional questions.")
            frmYourGame.Hide()
            frmViewAll.Show()
        Else
            frmYourGame.Show()
            frmYourGame.BringToFront()
        End If
    End Sub

    Private Sub jcbStudyWithYourGames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbStudyWithYourGames.Click
        mnuYourGame.PerformClick()
    End Sub

    Private Sub jcbTrivia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbTrivia.Click
        mnuTrivia_Click(sender, e)

    End Sub
    Private Sub jcbDecity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbDecity.Click
        mnuDecity.PerformClick()
    End Sub
    'Cross the divide
    Public Sub mnuTunnel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTunnel.Click
        ' Uses the same four-question minimum and fallback to view-all as the other games.
        frmViewAll.Hide()
        If questionCount < 4 Then
            MsgBox("You must enter a minimum of 4 questions to start studying." & vbCrLf & "NOTE: Click the Add tab below to add additional questions.")
            frmTunnel.Hide()
            frmViewAll.Show()
        Else
            frmTunnel.Show()
            frmTunnel.BringToFront()
        End If
    End Sub

    Private Sub jcbTunnel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbTunnel.Click
        mnuTunnel.PerformClick()

    End Sub

    Private Sub jcbPingPong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbPingPong.Click
        mnuPing.PerformClick()
    End Sub

    ' Ping pong game.
    Public Sub mnuPing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPing.Click
        frmPingPong.Close()     ' pre-existing instance of form frmPingPong is closed when this form is opened.

        ' Both branches start from a closed pong form, because it is closed above before the count
        ' check.
        If questionCount < 4 Then
            MsgBox("You must enter a minimum of 4 questions to start studying." & vbCrLf & "NOTE: Click the Add tab below to add additional questions.")
            frmPingPong.Close()
            frmViewAll.Show()
        Else
            frmPingPong.Show()
            frmPingPong.BringToFront()
        End If
    End Sub

    ' Sub for the mixed menu item which contains all operations.
    Public Sub mnuMixed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMixed.Click
        ' The math form is shown and brought forward before chooseOperation sets its mode; each
        ' arithmetic menu item differs only in the argument passed.
        frmViewAll.Hide()
        frmMath.Show()
        frmMath.BringToFront()
        frmMath.chooseOperation(c.ar(-1384872324))
    End Sub

    Private Sub mnuAddition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddition.Click
        ' set screen.
        frmViewAll.Hide()
        frmMath.Show()
        frmMath.BringToFront()

        ' set operation.
        frmMath.chooseOperation(c.ar(-1384872399))
    End Sub

    Private Sub jcbHelpSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbHelpSystem.Click
        mnuBasic.PerformClick()
    End Sub

    Private Sub mnuBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBasic.Click
        ' Opens a help topic from a help file located relative to the application's startup
        ' folder.
        System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & c.ar(-1384865245), HelpNavigator.Topic, c.ar(-1384896209))
    End Sub
    Public Sub mnuQuickStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuickStart.Click
        Try

            ' A disposed form cannot be shown again, so a new quick-start form replaces it. Any
            ' error here is ignored.
            If jc.QuickStart.IsDisposed Then jc.QuickStart = New frmQuickStart
            jc.QuickStart.Show()
        Catch
        End Try
    End Sub
    Private Sub jcbQuickStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbQuickStart.Click
        mnuQuickStart.PerformClick()
    End Sub
    Public Sub mnuAnimated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnimated.Click
        Try
            ' Opens the video with the application associated with the file type; any failure,
            ' such as a missing file, is ignored.
            System.Diagnostics.Process.Start(Application.StartupPath & "/The_Study_Center.m4v")

        Catch
        End Try

    End Sub
    Private Sub jcbDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbDemo.Click
        mnuAnimated.PerformClick()
    End Sub
    Private Sub jcbAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbAbout.Click
        mnuAbout.PerformClick()
    End Sub
    Public Sub mnuWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebsite.Click
        ' Process.Start hands the address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("www.studyguide.example")
    End Sub
    Private Sub jcbWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbWebsite.Click
        mnuWebsite.PerformClick()
    End Sub

    Private Sub jcbOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbOnline.Click
        mnuOnlineHelp.PerformClick()
    End Sub

    Public Sub mnuOnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineHelp.Click
        System.Diagnostics.Process.Start("www.studyguide.example/cynetia_online_help.html")
    End Sub

    Public Sub mnuFeedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFeedback.Click
        System.Diagnostics.Process.Start("http://studyguide.example/feedback.html")
    End Sub


    Private Sub jcbFeedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbFeedback.Click
        mnuFeedback.PerformClick()
    End Sub

    Private Sub mnuGuess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGuess.Click

    End Sub
    'set screen and operation for multiplication
    Private Sub mnuMultiplication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMultiplication.Click
        ' set screen
        frmViewAll.Hide()
        frmMath.Show()
        frmMath.BringToFront()

        ' set operation
        frmMath.chooseOperation(c.ar(-1384859909))
    End Sub

    Private Sub mnuSubtraction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubtraction.Click
        frmViewAll.Hide()
        frmMath.Show()
        frmMath.BringToFront()

        ' now set operation.
        frmMath.chooseOperation(c.ar(-1384861792))
    End Sub

    Private Sub mnuDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDivision.Click
        frmViewAll.Hide()
        frmMath.Show()
        frmMath.BringToFront()

        ' now set operation.
        frmMath.chooseOperation(c.ar(-1384872332))
    End Sub

    ''' <summary>
    ''' Behaves like New, including the save prompt.
    ''' </summary>
    Private Sub mnuCloes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloes.Click
        ' resets everything.
        mnuNew.PerformClick()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    ' Exports CyneTia  to .CSV
    Public Sub mnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        ' Export works only for a list with a file name; otherwise only a message is shown.
        If filename <> "" Then
            Try

                Dim startPath As String = findBestPath()
                ' The suggested export name comes from a string replacement on the current file
                ' name.
                Dim defaultExportName As String = filename.Replace(c.ar(-1384899179), c.ar(-1384899821))
                Dim exportName As String = saveDialog(startPath, defaultExportName, c.ar(-1384899812), c.ar(-1384865857))
                If exportName <> "" Then
                    ' Like Save As, a name with no dot gets an extension added at its end.
                    If InStr(1, exportName, c.ar(-1384859718)) < 1 Then exportName = insertText(exportName, c.ar(-1384899787), Len(exportName))    ' if there is no dot add the extension.
                    Dim answer As Integer = 1
                    Dim file As New System.IO.FileInfo(exportName)
                    If file.Exists = True Then answer = MsgBox(c.ar(-1384899778), MsgBoxStyle.OkCancel)
                    ' if file extension .stx found in the new name then we must assume that this is a .csv file.

                    If answer = 1 Then
                        ' When the uppercased name contains this marker, each of the listed
                        ' substrings is replaced by the same replacement string, and a message is
                        ' shown.
                        If InStr(UCase(exportName), c.ar(-1384899241)) Then
                            MsgBox(c.ar(-1384899745))
                            exportName = Replace(exportName, c.ar(-1384899179), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                            exportName = Replace(exportName, c.ar(-1384900432), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                            exportName = Replace(exportName, c.ar(-1384900419), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                            exportName = Replace(exportName, c.ar(-1384899241), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                            exportName = Replace(exportName, c.ar(-1384900410), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                            exportName = Replace(exportName, c.ar(-1384900397), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                            exportName = Replace(exportName, c.ar(-1384900388), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                            exportName = Replace(exportName, c.ar(-1384900375), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                        End If

                        ' The writer is chosen from the uppercased name: exportCSV when it
                        ' contains the tested text, otherwise exportUnicodeTabTXT.
                        If InStr(UCase(exportName), c.ar(-1384900366)) Then
                            exportCSV(exportName)    ' save question list and other information in Export Data.
                        Else
                            exportUnicodeTabTXT(exportName)
                        End If
                        ' The exported file is then opened with its associated application.
                        Process.Start(exportName)
                    End If
                End If

            Catch ex As Exception
                ' Any failure in naming, writing or opening ends here with the exception's
                ' message.
                MsgBox(c.ar(-1384900356) & ex.Message)
            End Try
        Else
            MsgBox(c.ar(-1384900552))
        End If
    End Sub
    ' code for the Save studysheet ... menu item.
    Public Sub mnuSaveStudySheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveStudySheet.Click
        ' Writes a plain-text sheet: a header line, then for each question its question and answer
        ' on one line followed by a separator line, then a footer line.
        On Error GoTo theEnd_mnuSaveStudySheet_Click
        Dim sheetPath As String
        Dim X As Integer
        Dim answer As Integer
        ' The suggested name is built from filename with a case-insensitive replacement.
        Dim sheetName As String = Replace(filename, c.ar(-1384899179), c.ar(-1384899821), 1, -1, CompareMethod.Text)              ' convert from STXT to csv
        Dim startPath As String = findBestPath()
        sheetPath = saveDialog(startPath, sheetName, c.ar(-1384900201), c.ar(-1384900181))                      ' get file name.
        ' Cancelling the dialog returns before any file is opened.
        If sheetPath = "" Then Return
        If InStr(1, sheetPath, c.ar(-1384859718)) < 1 Then sheetPath = insertText(sheetPath, c.ar(-1384899821), Len(sheetPath))    ' if there is no dot add the extension.
        answer = 1
        ' As in Save As, only an existing file triggers the overwrite question.
        Dim file As New System.IO.FileInfo(sheetPath)
        If file.Exists = True Then answer = MsgBox("File exists" & vbCrLf & sheetPath & " ... overwrite?", MsgBoxStyle.OkCancel)
        If answer = 1 Then
            If InStr(UCase(sheetPath), c.ar(-1384899241), Microsoft.VisualBasic.CompareMethod.Binary) Then
                MsgBox(c.ar(-1384899745))
                sheetPath = Replace(sheetPath, c.ar(-1384899179), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                sheetPath = Replace(sheetPath, c.ar(-1384900432), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                sheetPath = Replace(sheetPath, c.ar(-1384900419), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                sheetPath = Replace(sheetPath, c.ar(-1384899241), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                sheetPath = Replace(sheetPath, c.ar(-1384900410), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                sheetPath = Replace(sheetPath, c.ar(-1384900397), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                sheetPath = Replace(sheetPath, c.ar(-1384900388), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
                sheetPath = Replace(sheetPath, c.ar(-1384900375), c.ar(-1384899821), 1, -1, CompareMethod.Binary)
            End If
            ' File number 1 is used by every PrintLine and FileClose call below, so they must all
            ' keep the same number.
            FileOpen(1, sheetPath, OpenMode.Output)      ' open answer sheet text file.
            PrintLine(1, c.ar(-1384900131))
            For X = 1 To questionCount
                ' DoEvents lets the window keep redrawing while a long list is written.
                System.Windows.Forms.Application.DoEvents()
                ' PadRight(80) only pads and never cuts. A 12-character question gets 68 spaces so
                ' its answer starts at column 81, while a question longer than 80 characters is
                ' followed by its answer with no gap.
                PrintLine(1, dirtyString(list(X).questionText).PadRight(80) & dirtyString(list(X).answer))
                PrintLine(1, c.ar(-1384900101))
            Next X
            PrintLine(1, c.ar(-1384900315))
            FileClose(1)
            Process.Start(sheetPath)
        End If
        FileClose(1)
        Return
theEnd_mnuSaveStudySheet_Click:
        ' The error path also closes file number 1, so a partly written file is released.
        If Err.Description <> "pathname too long" Then MsgBox(Err.Description)
        FileClose(1)
    End Sub

End Class
