''' <summary>
''' Runs a three-panel quick start window whose buttons mostly pass their clicks on to menu items
''' and handlers of the shared JC.Global.StudyForm. The only state kept here is currentPage. The
''' back and next handlers change it, and displayPage passes it to showPage, which brings the
''' matching panel to the front. After actions that can open, download or add questions,
''' checkQuestionCount reads questionCount and uses it to pick both the panel here and the tab on
''' the study form. Several output buttons run their menu action first and then move forward one
''' panel through btnNext2_Click.
''' </summary>
Friend Class frmQuickStart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Back handlers stop this at 0, but next handlers have no upper limit. Values above 2 match no
    ''' panel in showPage, so the last panel brought forward stays on top.
    ''' </summary>
    Public currentPage As Short

    Public Sub enableButtons(ByRef enable As System.Boolean)

    End Sub
    ''' <summary>
    ''' Keeps this form and the study form in step with whether any questions exist. For example,
    ''' with questionCount 5 and currentPage 0, panel 1 is shown and TabPage1 is selected; with
    ''' currentPage 2, the page is left alone. With questionCount 0, the form resets to panel 0,
    ''' TabPage2 is selected, the answer box is made visible, and both text boxes are emptied.
    ''' </summary>
    Public Sub checkQuestionCount()
        If questionCount > 0 Then
            If currentPage < 1 Then
                currentPage = 1
                displayPage()
            End If
            With JC.Global.StudyForm
                .TabControl1.SelectTab(.TabPage1)
            End With
        Else
            With JC.Global.StudyForm
                .TabControl1.SelectTab(.TabPage2)
                currentPage = 0
                displayPage()
                .txtAnswer.Visible = True
                .txtAnswer.Text = String.Empty
                .txtQuestion.Text = String.Empty
            End With
        End If
    End Sub
   
    Private Sub btnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAdd.Click
        ' The study form's add handler runs first, so questionCount already includes its effect
        ' when checkQuestionCount reads it.
        JC.Global.StudyForm.btnAdd_Click(Nothing, New System.EventArgs())
        checkQuestionCount()
    End Sub

    Private Sub btnBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBack.Click
        ' Clamped decrement: from page 2 it goes to 1, and from page 0 it stays 0. Either way the
        ' panel is drawn again.
        If currentPage >= 1 Then
            currentPage = currentPage - 1
        End If
        displayPage()
    End Sub

    Private Sub btnBack2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBack2.Click
        If currentPage >= 1 Then
            currentPage = currentPage - 1
        End If
        displayPage()
    End Sub

    Private Sub btnDecity_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDecity.Click

        JC.Global.StudyForm.mnuDecity.PerformClick()

    End Sub

    Private Sub btnDemo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDemo.Click
        JC.Global.StudyForm.mnuOnlineHelp.PerformClick()
    End Sub

    Private Sub btnDigital_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDigital.Click
        JC.Global.StudyForm.mnuFlashCard.PerformClick()

        ' The study form's action runs before the panel moves. Calling the next handler directly
        ' reuses its increment and redisplay.
        btnNext2_Click(btnNext2, New System.EventArgs())
    End Sub
    Public Sub displayPage()
        showPage(currentPage)
    End Sub
    ''' <summary>
    ''' Shows a page by raising its panel to the top of the z-order, since all panels share the same
    ''' position. Any number other than 0, 1 or 2 changes nothing.
    ''' </summary>
    Public Sub showPage(ByVal pageNumber As Short)
        If pageNumber = 0 Then
            _unfPage_0.BringToFront()
        ElseIf pageNumber = 1 Then
            _unfPage_1.BringToFront()
        ElseIf pageNumber = 2 Then
            _unfPage_2.BringToFront()
        End If
    End Sub
    Private Sub NextPage()
        currentPage = currentPage + 1
        displayPage()
    End Sub

    Private Sub PreviousPage()
        If currentPage >= 1 Then
            currentPage = currentPage - 1
        End If

        displayPage()
    End Sub

    Private Sub btnDownload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDownload.Click
        JC.Global.StudyForm.mnuDownload.PerformClick()
        ' The count is checked only after the download menu action returns, so the panel choice
        ' reflects whatever that action loaded.
        checkQuestionCount()


    End Sub

    Private Sub btnGuides_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnGuides.Click

        JC.Global.StudyForm.mnuOnlineHelp.PerformClick()

    End Sub

    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click
        JC.Global.StudyForm.mnuBasic.PerformClick()
    End Sub

    Private Sub btnNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNext.Click
        currentPage = currentPage + 1
        displayPage()
    End Sub

    Private Sub btnNext2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNext2.Click
        currentPage = currentPage + 1
        displayPage()
    End Sub

    Private Sub btnOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk2.Click, btnOk3.Click, btnOk4.Click
        Me.Close()
    End Sub

    Private Sub btnOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOpen.Click
        JC.Global.StudyForm.mnuOpen.PerformClick()
        checkQuestionCount()
    End Sub
    Private Sub chkTips_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkTips.CheckStateChanged
        ' CBool on the check state gives False for Unchecked (0) and True for Checked (1), and
        ' also True for Indeterminate (2).
        showQuickStart = CBool(chkTips.CheckState)
        ' While the form is hidden, only the flag is updated. Settings are written only for
        ' changes made while the window is showing.
        If Me.Visible Then saveSettings()
    End Sub

    Private Sub btnAdd_Click()
        JC.Global.StudyForm.btnAdd_Click(Nothing, New System.EventArgs())
    End Sub

    Private Sub btnMatching_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMatching.Click
        JC.Global.StudyForm.mnuSaveMatching.PerformClick()

        btnNext2_Click(btnNext2, New System.EventArgs())
    End Sub

    Private Sub btnMathPractice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMathPractice.Click
        JC.Global.StudyForm.mnuMixed.PerformClick()
    End Sub

    Private Sub btnMaze_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMaze.Click
        JC.Global.StudyForm.mnuMaze.PerformClick()
    End Sub

    Private Sub btnMultipleChoice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMultipleChoice.Click
        JC.Global.StudyForm.mnuSaveMultipleChoice.PerformClick()
        btnNext2_Click(btnNext2, New System.EventArgs())
    End Sub

    Private Sub btnPingPong_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPingPong.Click
        JC.Global.StudyForm.mnuPing.PerformClick()
    End Sub

    Private Sub btnShare_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnShare.Click
        JC.Global.StudyForm.mnuGenerateMultiple.PerformClick()
        btnNext2_Click(btnNext2, New System.EventArgs())
    End Sub

    Private Sub btnStudySheet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStudySheet.Click
        JC.Global.StudyForm.mnuSaveStudySheet.PerformClick()
        btnNext2_Click(btnNext2, New System.EventArgs())
    End Sub

    Private Sub btnTriva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTriva.Click
        ' Unlike the other buttons, this calls the study form's handler directly, with Nothing for
        ' both the sender and the arguments, instead of going through PerformClick.
        JC.Global.StudyForm.mnuTrivia_Click(Nothing, Nothing)
    End Sub

    Private Sub btnTunnel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTunnel.Click
        JC.Global.StudyForm.mnuTunnel.PerformClick()
    End Sub

    Private Sub btnYourGames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnYourGames.Click
        JC.Global.StudyForm.mnuYourGame.PerformClick()
    End Sub

    Private Sub frmQuickStart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Pins the window to the top-left corner of the screen before its text is translated and
        ' its panels are laid out.
        Top = 0
        Left = 0
        translateLanguage(Me, ToolTip1)
        Dim pages() As Panel = {_unfPage_0, _unfPage_1, _unfPage_2}
        Dim page As Panel

        ' Puts every panel at the same left edge so they overlap, and showPage can switch between
        ' them with BringToFront alone.
        For Each page In pages
            page.Left = 0
        Next page
        Me.Width = 344
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk2.Click
        Close()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk3.Click
        Close()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk4.Click
        Close()

    End Sub

    Private Sub Form_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The gradient runs vertically from light grey (232, 232, 232) at the bottom edge to white
        ' at the top. Both points share x = Width, so there is no horizontal change.
        Dim backgroundBrush As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), System.Drawing.Color.FromArgb(232, 232, 232), System.Drawing.Color.FromArgb(255, 255, 255))
        eventArgs.Graphics.FillRectangle(backgroundBrush, New Rectangle(Point.Empty, Me.Size))
        ' A new brush is created on every paint, so it is disposed right after filling to free its
        ' GDI+ handle.
        backgroundBrush.Dispose()
    End Sub

   
End Class
