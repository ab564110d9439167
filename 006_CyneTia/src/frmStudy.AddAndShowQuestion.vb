' Adds a typed question-and-answer pair to the study list and shows the current question,
' including a four-option multiple-choice layout. btnAdd_Click checks and de-duplicates the input,
' passes it to addQuestion, moves currentPos to the next question to study and refreshes the
' view-all form. updateQuestion reads list(currentPos) together with questionCount, both shared
' form state, so currentPos must point at a valid entry whenever questionCount is above zero. The
' form also asks Windows for composited painting.
Imports System.Collections.Generic
Imports System.Math
Imports CyneTia.JC.[Global]
Imports System.Runtime.InteropServices
Imports System.Web

Partial Friend Class frmStudy
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtTip As System.Windows.Forms.TextBox
    Friend WithEvents prt3x5 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' updateQuestion always walks the four options in the order 1, 2, 3, 4, and its slot counter
    ''' treats rbOption1 as slot 0.
    ''' </summary>
    Friend WithEvents rbOption1 As WrappingRadioButton
    Friend WithEvents rbOption4 As WrappingRadioButton
    Friend WithEvents rbOption3 As WrappingRadioButton
    Friend WithEvents rbOption2 As WrappingRadioButton
    Public WithEvents btnGetAllLanguagesScript As Glass.GlassButton
    Friend WithEvents mnuRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHint As Glass.GlassButton
    Friend WithEvents ribbon3 As pzRibbon.jcTabControl
    Friend WithEvents tabHelp As pzRibbon.jcTabPage
    Friend WithEvents tabGames As pzRibbon.jcTabPage
    Friend WithEvents tabPrint As pzRibbon.jcTabPage
    Friend WithEvents tabStudy As pzRibbon.jcTabPage
    Friend WithEvents tabHome As pzRibbon.jcTabPage
    Friend WithEvents JcStudyGames As pzRibbon.jcRibbonGroupBox
    Friend WithEvents JcPrintTest As pzRibbon.jcRibbonGroupBox
    Friend WithEvents JcStudyAids As pzRibbon.jcRibbonGroupBox
    Friend WithEvents JcChangeQuestion As pzRibbon.jcRibbonGroupBox
    Friend WithEvents JcScreenStudying As pzRibbon.jcRibbonGroupBox
    Friend WithEvents JcChangeQuestionSet As pzRibbon.jcRibbonGroupBox
    Friend WithEvents jcbAddedit As pzRibbon.jcRibbonButton
    Friend WithEvents jcbReverse As pzRibbon.jcRibbonButton
    Friend WithEvents jcbReset As pzRibbon.jcRibbonButton
    Friend WithEvents JcgFile As pzRibbon.jcRibbonGroupBox
    Friend WithEvents JcOnline As pzRibbon.jcRibbonGroupBox
    Friend WithEvents JcHelp As pzRibbon.jcRibbonGroupBox
    Friend WithEvents cmsSuperButton As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportCyneTiaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Share As pzRibbon.jcRibbonGroupBox
    Friend WithEvents btnHangman As pzRibbon.jcRibbonButton
    Friend WithEvents btnWordSearch As pzRibbon.jcRibbonButton
    Friend WithEvents HangmanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WordSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents btnSearch As Glass.GlassButton
    Public WithEvents lblSearchContent As System.Windows.Forms.Label
    Public WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents jcbSaveAs As pzRibbon.jcRibbonButton
    Friend WithEvents pnlWelcome As System.Windows.Forms.Panel
    Public WithEvents lblAnswer As System.Windows.Forms.Label
    Public WithEvents btnPlayAnswers As Glass.GlassButton
    Friend WithEvents jcbNotes As pzRibbon.jcRibbonButton

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Major version 6 and above covers Windows Vista and later. On those systems &H2000000
            ' (WS_EX_COMPOSITED) double-buffers the painting of the form and all its child
            ' controls.
            If Environment.OSVersion.Version.Major > 5 Then
                cp.ExStyle = cp.ExStyle Or &H2000000
            End If
            Return cp
        End Get
    End Property

    Public Sub btnAdd_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        ' Marked dirty before any check, so even a rejected add leaves needToSave set.
        needToSave = True
        Call mnuViewAll.PerformClick()


        Len(txtQuestion.Text)
        txtAnswer.Text = cleanString(txtAnswer.Text)
        Dim answerLength As Short
        Dim questionLength As Short
        ' CShort throws OverflowException for a text longer than 32767 characters.
        questionLength = CShort(Len(txtQuestion.Text))
        answerLength = CShort(Len(txtAnswer.Text))

        ' Both boxes must be non-empty after cleanString has run on the answer, otherwise nothing
        ' is added. The refresh and the question-count check below still run.
        If txtQuestion.Text <> String.Empty And txtAnswer.Text <> String.Empty Then
            ' Caps the list, so the 2991st question and any after it are refused with a message.
            If questionCount > 2990 Then
                MsgBox(ProtectedStrings.Read(-1384896139))
            Else
                startTime = Now
                'only allow adding question if it's not there yet.
                If Not alreadyInDatabse(Mid(txtQuestion.Text, 1, questionLength), Mid(txtAnswer.Text, 1, answerLength)) And txtAnswer.Visible = True Then
                    addQuestion(txtQuestion.Text, txtAnswer.Text)
                    ' After a successful add, study moves on to whatever findNextQuestionToStudy
                    ' picks rather than to the new entry.
                    currentPos = findNextQuestionToStudy()
                End If

                frmViewAll.refreshViewAll()
            End If
        End If
        frmViewAll.refreshViewAll()
        JC.[Global].QuickStart.checkQuestionCount()
    End Sub
    Sub updateQuestion()
        ' Slots are reset to one fixed text first. A slot that has not been filled yet still holds
        ' that text when findDistractor receives the first three slots' texts.
        txtAnswer.Text = String.Empty
        displayProperAnswerType()
        For Each rb As WrappingRadioButton In New WrappingRadioButton() {rbOption1, rbOption2, rbOption3, rbOption4}
            rb.Text = ProtectedStrings.Read(-1384900943)
        Next
        If questionType = questionTypeEnum.MultipleChoice And questionCount > 0 Then
            Dim i As Integer
            Dim j As Long
            'generate counter to out of our current possibilites
            'if there are four or more questions in databse then
            i = Int(Rnd() * (4))
            If questionCount + list(currentPos).getExtraStepCount(extraType.extraWrongAnswer) < 4 Then
                i = Int(Rnd() * (questionCount + list(currentPos).getExtraStepCount(extraType.extraWrongAnswer)))
            End If
            For Each rb As WrappingRadioButton In New WrappingRadioButton() {rbOption1, rbOption2, rbOption3, rbOption4}
                ' If the answer in upper case matches either of two fixed strings, no slot gets
                ' the real answer and all four come from findDistractor.
                If j = i And UCase(list(currentPos).answer) <> ProtectedStrings.Read(-1384857763) And UCase(list(currentPos).answer) <> ProtectedStrings.Read(-1384857754) Then
                    rb.Text = dirtyString(list(currentPos).answer)
                    ToolTip1.SetToolTip(rb, rb.Text)
                Else
                    rb.Text = dirtyString(findDistractor(list(currentPos).answer, cleanString(rbOption1.Text), _
                                                                                  cleanString(rbOption2.Text), _
                                                                                  cleanString(rbOption3.Text), _
                                                                                       currentPos))
                    ToolTip1.SetToolTip(rb, rb.Text)
                End If
                ' A slot whose text equals this fixed value is hidden, so fewer than four options
                ' may show.
                If rb.Text = ProtectedStrings.Read(-1384857742) Then
                    rb.Visible = False
                Else
                    rb.Visible = True
                End If
                j = j + 1
            Next
            focusAndDeselectFrmStudyOptions()
            resizeMultipleAnswers()
        End If
        If questionCount > 0 Then
            ' Runs for every question type; the multiple-choice branch above has already called it
            ' once for its own layout.
            resizeMultipleAnswers()

            ' questionText must be non-empty, since Or evaluates both sides and the Substring call runs
            ' either way. A question equal to its answer, or to its answer plus one trailing
            ' character, shows a fixed text instead.
            If list(currentPos).questionText = list(currentPos).answer Or list(currentPos).questionText.Substring(0, list(currentPos).questionText.Length - 1) = list(currentPos).answer Then
                txtQuestion.Text = ProtectedStrings.Read(-1384900927)
            Else
                txtQuestion.Text = convertToQuestion(dirtyString(list(currentPos).questionText))
            End If
        End If

    End Sub
    Sub focusAndDeselectFrmStudyOptions()
        ' Leaves focus on rbOption1. After being checked and then unchecked, rbOption1 ends with
        ' no check mark, so no answer appears pre-selected.
        rbOption1.Select()
        rbOption1.Checked = True
        rbOption1.Checked = False
    End Sub
End Class
