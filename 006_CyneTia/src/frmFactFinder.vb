''' <summary>
''' A form that downloads the page named in the URL box and pulls question and answer pairs out of
''' it, using begin and end markers typed into text boxes. btnProcess clears the sToParse buffer and
''' passes the downloaded text to parsehtml. parsehtml appends each chunk to that buffer and only
''' starts extraction once a closing body tag is present. extractSectionsQuestions walks the section
''' from its begin marker to its end marker, collecting each pair as
''' &lt;Q&gt;…&lt;/Q&gt;&lt;ANSWER&gt;…&lt;/ANSWER&gt; text and, when the checkbox is ticked, adding
''' each pair as a question.
''' </summary>
Friend Class frmFactFinder
    Inherits System.Windows.Forms.Form
    Dim b2i As Boolean
    ''' <summary>
    ''' Holds all text received since the last button click, so parsehtml can be called several
    ''' times with partial chunks.
    ''' </summary>
    Dim sToParse As String

    Private Sub btnProcess_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnProcess.Click
        ProgressBar1.Visible = True
        sToParse = String.Empty
        parsehtml(downloadhtml(txtUrl.Text))
        ProgressBar1.Visible = False
    End Sub
    Public Sub parsehtml(ByVal sSource As String)
        sSource = FormatLineEndingsEx(sSource)
        Dim results As String = String.Empty

        sToParse = sToParse & sSource
        ' UCase makes the tag check case-insensitive; without the tag nothing is extracted and the
        ' text just keeps accumulating.
        If InStr(UCase(sToParse), "</BODY>") > 0 Then
            results = extractSectionsQuestions(sToParse, txtBeginSection.Text, txtEndSection.Text, txtBeginQuestion.Text, txtEndQuestion.Text, txtBeginAnswer.Text, txtEndAnswer.Text)
            txtQuestions.Text = results
            If results <> String.Empty Then
                txtTerm.BackColor = Color.White
            Else
                txtTerm.BackColor = ColorTranslator.FromOle(12632319)
            End If
            txtReasults.Text = sToParse
        End If
    End Sub
    Private Function extractSectionsQuestions(ByRef mystring As String, ByRef section_begin As String, ByRef Section_end As String, ByRef Question_Begin As String, ByRef Question_End As String, ByRef answer_Begin As String, ByRef answer_end As String) As String
        Dim TopicsText As String = String.Empty
        Dim StartPos, Beginning_Pos As Integer
        Dim Section_pos As Integer
        Dim lastStart As Integer
        Dim bDone As Boolean
        Dim QuestionPos As Integer
        Dim Question As String
        Dim sAnswer As String
        Beginning_Pos = 0
        ' Section_pos is later read as the loop's stopping limit, so this call is relied on to set
        ' it.
        extractText(mystring, Section_end, String.Empty, Section_pos, Beginning_Pos)

        extractText(mystring, section_begin, String.Empty, StartPos, 0)

        If StartPos > 0 Then
            Do Until bDone
                Question = StripTags(extractText(mystring, Question_Begin, Question_End, StartPos, StartPos + 0))
                QuestionPos = StartPos
                Question = TrimAM(Question)
                Application.DoEvents()
                ' The answer search starts just past the question, e.g. StartPos 100, question
                ' length 10, markers of lengths 3 and 4 give 100+10+4+3-1 = 116.
                sAnswer = StripTags(extractText(mystring, answer_Begin, answer_end, StartPos, StartPos + Len(Question) + Len(Question_End) + Len(Question_Begin) - 1))
                sAnswer = TrimAM(sAnswer)
                sAnswer = Replace(sAnswer, "</section>", "")
                sAnswer = Replace(sAnswer, "</ANSWER>", "")


                TopicsText = TopicsText & "<Q>" & Question & "</Q><ANSWER>" & sAnswer & "</ANSWER>"
                If chkAddQuestions.CheckState = CheckState.Checked Then
                    addQuestion(Question, sAnswer, 0, 0, Nothing, True)
                End If
                ' Stops on passing the section end, on making no progress since the last pass, or
                ' when a position of -1 is returned.
                If StartPos >= Section_pos Or StartPos = lastStart Or StartPos = -1 Or QuestionPos = -1 Then bDone = True
                lastStart = StartPos
            Loop

        End If
        'Added the following to determine the next question to study
        'since we just downloaded a new set of questions
        If questionCount > 0 Then
            findNextQuestionToStudy()
            OBVATO.Global.QuickStart.checkQuestionCount()
        End If

        extractSectionsQuestions = TopicsText
    End Function
    Private Sub frmFactFinder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        translateLanguage(Me, ToolTip1)
    End Sub

    Private Sub FrmFactFinder_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        ' Fades from light grey at the bottom edge to white at the top; the brush is disposed once
        ' the fill is done.
        Dim gb As New Drawing2D.LinearGradientBrush(New Point(Width, Height), New Point(Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(gb, New Rectangle(Point.Empty, Size))
        gb.Dispose()
    End Sub
End Class
