''' <summary>
''' Options dialog: the font buttons, question-type checkboxes and question-order radio buttons
''' write into shared variables declared outside this class (printFont, theFontSize, programFont,
''' programFontSize, tempQuestionOrder), and the speech buttons open Windows control panel applets.
''' OK, Apply and Reset commit in a fixed order: update the settings (applyChanges or
''' resetToDefaults), saveSettings, then loadTranslationMatrix for the current language, so
''' translations follow any language change. Loading translates the form, fills the language list
''' and then calls setControls.
''' </summary>
Friend Class frmOptions
    Inherits System.Windows.Forms.Form
#Region "Resize Code"
#End Region

#Region "Font Settings"
    Private Sub btnPrintFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintFont.Click
        ' The result of ShowDialog is not checked; whatever Font the dialog holds afterwards is
        ' stored and its size copied into theFontSize.
        Dim theDialog As New FontDialog
        theDialog.Font = printFont
        theDialog.ShowDialog()
        printFont = theDialog.Font
        theFontSize = printFont.Size
    End Sub
    Private Sub btnProgramFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgramFont.Click
        Dim theDialog As New FontDialog
        theDialog.Font = programFont
        theDialog.ShowDialog()
        programFont = theDialog.Font
        programFontSize = programFont.Size
    End Sub
#End Region

#Region "Checkbox Settings"
    Private Sub chkFillInBlank_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFillInBlank.CheckStateChanged
        ' Keeps at least one question type selected: clearing fill-in-blank while multiple choice
        ' is off re-checks multiple choice. That change raises the other handler, which then sees
        ' one box checked and does nothing, so the two handlers cannot loop.
        If chkMultipleChoice.CheckState = CheckState.Unchecked And chkFillInBlank.CheckState = CheckState.Unchecked Then chkMultipleChoice.CheckState = CheckState.Checked
    End Sub
    Private Sub chkMultipleChoice_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultipleChoice.CheckStateChanged
        If chkMultipleChoice.CheckState = CheckState.Unchecked And chkFillInBlank.CheckState = CheckState.Unchecked Then chkFillInBlank.CheckState = CheckState.Checked
    End Sub
#End Region

#Region "Button Click Handlers"
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        ' Commits like OK but leaves the dialog open for further edits.
        applyChanges()
        saveSettings()
        loadTranslationMatrix(language, translationMatrix)

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        applyChanges()
        saveSettings()
        loadTranslationMatrix(language, translationMatrix)
        Me.Close()
    End Sub
    Private Sub setFonts()

    End Sub
#End Region

#Region "Glass Button Definitions"

#End Region

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Translation comes first, so the language list and control states are set on a form whose
        ' text is already in the current language.
        Call translateLanguage(Me, ToolTip1)
        Call loadLanguages(lstLanguage)
        Call setControls()
    End Sub

    Private Sub frmOptions_Shown()

    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so it runs for the one turning off as well as the one turning
    ''' on; checking the Checked flags means the final state wins: random gives 1, forward gives 0.
    ''' The value waits in tempQuestionOrder.
    ''' </summary>
    Private Sub rbForward_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbForward.CheckedChanged, rbRandom.CheckedChanged
        If rbRandom.Checked = True Then
            tempQuestionOrder = 1
        ElseIf rbForward.Checked = True Then
            tempQuestionOrder = 0
        End If
    End Sub

    Private Sub btnSpeech_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpeech.Click
        ' Opens the Windows Speech applet through rundll32; any failure to start is ignored.
        Dim info As New ProcessStartInfo("RUNDLL32.EXE", "shell32.dll,Control_RunDLL speech.cpl")
        Try
            Process.Start(info)
        Catch
        End Try
    End Sub

    Private Sub btnMoreVoices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoreVoices.Click
        Process.Start("http://www.lorvator.example/marketplace")
    End Sub

    Private Sub btnSpeechRecognition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpeechRecognition.Click
        ' Same applet as btnSpeech, started with an extra page argument.
        Dim info As New ProcessStartInfo("RUNDLL32.EXE", "shell32.dll,Control_RunDLL speech.cpl,,1")
        Try
            Process.Start(info)
        Catch
        End Try
    End Sub

    Private Sub btnResetAllSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAllSettings.Click
        resetToDefaults()
        saveSettings()
        loadTranslationMatrix(language, translationMatrix)
        Me.Close()
    End Sub

    Private Sub lnkLanguageTools_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLanguageTools.LinkClicked
        Process.Start("http://support.lorvator.example/?Language_Tools")
    End Sub

    Private Sub optTolerance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optTolerance_3.CheckedChanged

    End Sub


    Private Sub frmOptions_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles MyBase.Paint
        ' The brush runs from the bottom-right corner up to the top-right corner, so the shading
        ' is vertical: light grey (232) at the bottom fading to white at the top. It is disposed
        ' once the fill is drawn.
        Dim rightCorner As New Point(Width, Height)
        Dim topRightCorner As New Point(Width, 0)

        Dim myBrush As New Drawing2D.LinearGradientBrush(rightCorner, topRightCorner, Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(myBrush, New Rectangle(Point.Empty, Size))

        myBrush.Dispose()
    End Sub
End Class
