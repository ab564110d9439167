Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports Xunit

' Studying on the main window, the games' quiz dialogs, options and languages, Quick Start,
' voice without SAPI and tips, behind the licence gate: the program's forms are made directly and their
' handlers driven. The program's dialogs are answered or closed from a timer.
Public Class StudyTests
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Shared ReadOnly Asm As Assembly = Type.GetType("CyneTia.frmStudy, CyneTia", True).Assembly
    Private Shared ReadOnly M As Type = Asm.GetType("CyneTia.Module1")

    Private Shared Function G(name As String) As Object
        Return M.GetField(name, Flags).GetValue(Nothing)
    End Function

    Private Shared Sub SetG(name As String, value As Object)
        M.GetField(name, Flags).SetValue(Nothing, value)
    End Sub

    Private Shared Sub Mode(order As Short, choice As Boolean)
        SetG("gradingStrictness", 0S)
        SetG("questionOrder", order)
        SetG("multipleChoice", choice)
        SetG("fillInBlank", Not choice)
    End Sub

    Private Shared Function Card(i As Long) As Object
        Return CType(G("list"), Array).GetValue(i)
    End Function

    ' Calls a method of a form (or, with Nothing, of Module1) by name.
    Private Shared Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        If target Is Nothing Then Return M.GetMethod(name, Flags).Invoke(Nothing, args)
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    Private Shared Function Find(form As Control, name As String) As Object
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function NewCard(text As String) As Object
        Dim q As Object = Activator.CreateInstance(Asm.GetType("CyneTia.question"), True)
        q.questionText = text.Split("|"c)(0)
        q.answer = text.Split("|"c)(1)
        Return q
    End Function

    ' Cards "question|answer" from slot 1 on, and a main window that is the program's StudyForm.
    Private Shared Function Study(ParamArray cards() As String) As Form
        For i = 1 To cards.Length
            CType(G("list"), Array).SetValue(NewCard(cards(i - 1)), i)
        Next
        SetG("questionCount", CShort(cards.Length))
        SetG("currentPos", 0L)
        SetG("lastAsked", 0S)
        SetG("haveMastered", False)
        Dim form = CType(Activator.CreateInstance(Asm.GetType("CyneTia.frmStudy"), True), Form)
        Asm.GetType("CyneTia.JC.Global").GetField("StudyForm", Flags).SetValue(Nothing, form)
        Return form
    End Function

    ' Runs action while a timer answers the quiz dialogs with answer and closes every other dialog of the program;
    ' returns "title: text" of each frmCorrect (results and OK-only messages).
    Private Shared Function Dialogs(action As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If Not open.Visible OrElse open.DialogResult <> DialogResult.None Then Continue For
                        ' Mono can drop a Close or a click that comes while it is still showing a dialog, so both are repeated on
                        ' each tick; a multiple-choice answer, from its own timer, is given once.
                        If open.Name = "frmCorrect" Then
                            If handled.Add(open) Then seen.Add(open.Text & ": " & CStr(Find(open, "lblQuestion").Text))
                            open.Close()
                        ElseIf open.Name.StartsWith("frmAskQuestion") And answer IsNot Nothing AndAlso (handled.Add(open) Or open.Name = "frmAskQuestion") Then
                            answer(open)
                        End If
                    Next
                End Sub
            closer.Start()
            action()
        End Using
        Return seen
    End Function

    <Fact>
    Public Sub GradingFollowsStrictnessAccentsAndExtraAnswers()
        Dim paris As Object = NewCard("Capital of France|Paris")
        Dim cv As Object = NewCard("CV|r" & ChrW(&HE9) & "sum" & ChrW(&HE9))
        Dim grade = Function(typed As String, q As Object) CBool(Run(Nothing, "isCorrect", typed, q, False))
        SetG("accentNotRequired", False)
        SetG("gradingStrictness", 0S)
        Assert.True(grade("paris", paris))
        Assert.False(grade("Pariss", paris)) ' 1 of 6 letters off: 17 %
        SetG("gradingStrictness", 10S)
        Assert.False(grade("Pariss", paris))
        SetG("gradingStrictness", 20S)
        Assert.True(grade("Pariss", paris))
        Assert.False(grade("Lyon", paris))
        ' Accents typed as a letter plus a combining mark count only where accents are not required.
        SetG("gradingStrictness", 0S)
        Dim decomposed As String = "re" & ChrW(&H301) & "sume" & ChrW(&H301)
        Assert.False(grade(decomposed, cv))
        SetG("accentNotRequired", True)
        Assert.True(grade(decomposed, cv))
        Assert.True(grade("resume", cv))
        paris.extraSteps.Add(New CyneTia.extraStep("City of Light", CyneTia.extraType.extraCorrectAnswer))
        Assert.True(grade("city of light", paris))
    End Sub

    <Fact>
    Public Sub StudyPageAsksGradesCountsSkipsAndHints()
        Mode(0, False)
        Using form = Study("Capital of France|Paris", "Capital of Spain|Madrid", "Capital of Italy|Rome", "Capital of Peru|Lima")
            Run(Nothing, "findNextQuestionToStudy")
            Assert.Equal(1L, G("currentPos"))
            Assert.StartsWith("Capital of France?", CStr(Find(form, "txtQuestion").Text))
            Dim answer = Find(form, "txtAnswer")

            ' Typed and Enter.
            answer.Text = "paris"
            Dim seen = Dialogs(Sub() Run(form, "txtAnswer_KeyPress", answer, New KeyPressEventArgs(ControlChars.Cr)))
            Assert.StartsWith("Correct: ", seen.Single())
            Assert.Equal(1S, Card(1).timesRight)
            Assert.Equal(1S, Card(1).streak)
            Assert.Equal(2L, G("currentPos"))

            answer.Text = "Barcelona"
            Assert.StartsWith("Wrong: ", Dialogs(Sub() Run(form, "btnNext_Click", Nothing, EventArgs.Empty)).Single())
            Assert.Equal(1S, Card(2).timesWrong)
            Assert.Equal(0S, Card(2).streak)
            Assert.Equal(3L, G("currentPos"))

            Assert.StartsWith("SKIPPING: ", Dialogs(Sub() Run(form, "btnSkip_Click", Nothing, EventArgs.Empty)).Single())
            Assert.Equal(0S, Card(3).timesRight + Card(3).timesWrong)
            Assert.Equal({"0", "4", "1"}, {Find(form, "lblMastered").Text, Find(form, "lblStudying").Text, Find(form, "lblCorrect").Text})

            Card(G("currentPos")).extraSteps.Add(New CyneTia.extraStep("", CyneTia.extraType.extraStep, "south of Lyon"))
            Assert.Equal("Hint: 1: south of Lyon", Dialogs(Sub() Run(form, "btnHint_Click", Nothing, EventArgs.Empty)).Single().Trim())

            ' Multiple choice by the key of the slot that holds the answer.
            Mode(0, True)
            For round = 1 To 2
                Run(Nothing, "findNextQuestionToStudy")
                Dim pos = CLng(G("currentPos"))
                Dim right = Card(pos).timesRight
                Dim options = Enumerable.Range(1, 4).Select(Function(n) Find(form, "rbOption" & n)).ToList()
                Dim slot = options.FindIndex(Function(o) o.Text = Card(pos).answer)
                Assert.StartsWith("Correct: ", Dialogs(Sub() Run(form, "rbOption_KeypressDown", options(slot), New KeyEventArgs(Keys.D1 + slot))).Single())
                Assert.Equal(right + 1S, Card(pos).timesRight)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub QuizDialogsAskWithTheAnswerInEachSlotAndGrade()
        Mode(2, True)
        Dim slots As New HashSet(Of Integer)
        Dim shown As New List(Of Integer)
        Dim choose =
            Sub(dialog As Form)
                Dim options = Enumerable.Range(0, 4).Select(Function(n) Find(dialog, "_optAnswer_" & n)).ToList()
                ' Answered once the choices settle: a dialog that keeps resizing them never paints and shows none.
                Dim resizes = 0
                AddHandler CType(options(0), Control).Resize, Sub() resizes += 1
                Dim settle As New Timer With {.Interval = 300}
                AddHandler settle.Tick,
                    Sub()
                        settle.Dispose()
                        Dim slot = options.FindIndex(Function(o) o.Text = Card(G("currentPos")).answer)
                        slots.Add(slot)
                        shown.Add(If(resizes < 10, options.Where(Function(o) o.Visible).Count(), 0))
                        options(slot).Checked = True
                        Find(dialog, "btnClose").PerformClick()
                    End Sub
                settle.Start()
            End Sub
        Using Study("Capital of France|Paris", "Capital of Spain|Madrid", "Capital of Italy|Rome", "Capital of Peru|Lima")
            ' The study page's timer congratulates, at any moment, once every card is mastered; marked as done, it stays away.
            SetG("haveMastered", True)
            Do While slots.Count < 4 And shown.Count < 100
                Dim right As Boolean
                Assert.StartsWith("Correct: ", Dialogs(Sub() right = Run(Nothing, "askAQuestion"), choose).Single())
                Assert.True(right)
            Loop
            Assert.Equal(4, slots.Count)
            Assert.All(shown, Sub(n) Assert.Equal(4, n))

            Mode(2, False)
            Dim pos As Long
            ' This dialog names its answer box and OK button "nswer" and "close".
            Dim seen = Dialogs(Sub() Assert.False(Run(Nothing, "askAQuestion")),
                               Sub(dialog)
                                   pos = G("currentPos")
                                   Find(dialog, "nswer").Text = "Lyon"
                                   Find(dialog, "close").PerformClick()
                               End Sub)
            Assert.Contains("Lyon", seen.Single())
            Assert.Equal(0S, Card(pos).streak)
        End Using

        ' Two cards give one wrong choice: the two slots without a choice are hidden.
        Mode(2, True)
        shown.Clear()
        Using Study("Capital of France|Paris", "Capital of Spain|Madrid")
            Dialogs(Sub() Run(Nothing, "askAQuestion"), choose)
            Assert.Equal(2, shown.Single())
        End Using
    End Sub

    ' The program's own instance of a form (My.Forms), which Module1's option code reads and writes.
    Private Shared Function DefaultForm(name As String) As Form
        Dim forms As Object = Asm.GetType("CyneTia.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, Flags).GetValue(forms)
    End Function

    <Fact>
    Public Sub OptionsAreSavedToSettingsDatAndReadBack()
        SetG("gradingStrictness", 20S)
        SetG("language", "ENGLISH")
        Using Study("Capital of France|Paris")
            Dim options = DefaultForm("frmOptions")
            options.Show()
            Assert.True(Find(options, "_optTolerance_3").Checked)
            Find(options, "_optTolerance_1").Checked = True
            Find(options, "chkQuick").Checked = False
            Find(options, "rbForward").Checked = True
            Find(options, "cmdOK").PerformClick()
            Assert.Equal(10S, G("gradingStrictness"))
        End Using
        SetG("gradingStrictness", 40S)
        SetG("showQuickStart", True)
        SetG("questionOrder", 1S)
        Run(Nothing, "loadSettings")
        Assert.Equal({10S, False, 0S}, {G("gradingStrictness"), G("showQuickStart"), G("questionOrder")})
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings.dat"))
    End Sub

    <Fact>
    Public Sub ChosenLanguageFileTranslatesCaptions()
        SetG("language", "ENGLISH")
        Using chooser As New CyneTia.frmLanguageChooser
            chooser.Show()
            Dim languages As ListBox = Find(chooser, "lstLanguages")
            languages.SelectedIndex = languages.FindString("Deutsch")
            Assert.Equal("Deutsch.LANGUAGE", languages.GetItemText(languages.SelectedItem))
            Find(chooser, "btnOK").PerformClick()
        End Using
        Assert.EndsWith("Deutsch.LANGUAGE.rtf", CStr(G("language")))
        Using form = Study("Capital of France|Paris")
            Run(Nothing, "translateLanguage", form, Nothing)
            Assert.Equal({"Weiter", ChrW(&HDC) & "berspringen"}, {Find(form, "btnNext").Text, Find(form, "btnSkip").Text})
        End Using
        SetG("language", "ENGLISH")
        CType(G("languageControlMatrix"), IList).Clear()
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings.dat"))
    End Sub

    <Fact>
    Public Sub QuickStartPagesAndButtonsReachTheirCommands()
        Using form = Study()
            ' Each menu command of the main window records its name instead of running (Mono keeps a
            ' ToolStripItem's Click handlers under ToolStripItem.ClickEvent).
            Dim reached As New List(Of String)
            Dim key = GetType(ToolStripItem).GetField("ClickEvent", Flags).GetValue(Nothing)
            For Each item In form.GetType().GetProperties(Flags).Where(Function(p) p.PropertyType Is GetType(ToolStripMenuItem) AndAlso p.GetValue(form) IsNot Nothing)
                Dim events = CType(GetType(Component).GetProperty("Events", Flags).GetValue(item.GetValue(form)), EventHandlerList)
                events(key) = New EventHandler(Sub() reached.Add(item.Name))
            Next
            Using quick = CType(Activator.CreateInstance(Asm.GetType("CyneTia.frmQuickStart"), True), Form)
                Asm.GetType("CyneTia.JC.Global").GetField("QuickStart", Flags).SetValue(Nothing, quick)
                quick.Show()
                Dim front = Function() Enumerable.Range(0, 3).Single(Function(n) quick.Controls.GetChildIndex(Find(quick, "_unfPage_" & n)) = 0)
                Find(quick, "btnNext").PerformClick()
                Assert.Equal(1, front())
                Find(quick, "btnNext2").PerformClick()
                Assert.Equal(2, front())
                Find(quick, "btnBack2").PerformClick()
                Find(quick, "btnBack").PerformClick()
                Assert.Equal(0, front())
                For Each pair In {"btnOpen mnuOpen", "btnAdd mnuViewAll", "btnDownload mnuDownload", "btnDemo mnuOnlineHelp",
                    "btnDigital mnuFlashCard", "btnMatching mnuSaveMatching", "btnMultipleChoice mnuSaveMultipleChoice",
                    "btnStudySheet mnuSaveStudySheet", "btnShare mnuGenerateMultiple", "btnHelp mnuBasic", "btnGuides mnuOnlineHelp",
                    "btnMaze mnuMaze", "btnDecity mnuDecity", "btnTunnel mnuTunnel", "btnPingPong mnuPing",
                    "btnMathPractice mnuMixed", "btnYourGames mnuYourGame"}
                    reached.Clear()
                    Find(quick, pair.Split(" "c)(0)).PerformClick()
                    Assert.Equal({pair.Split(" "c)(1)}, reached)
                Next
                Find(quick, "btnOk4").PerformClick()
                Assert.True(quick.IsDisposed)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub VoiceWithoutSapiAndTipsFromTheProgramFolder()
        Dim tips = Asm.GetType("CyneTia.clsTips")
        Mode(0, False)
        Using form = Study("Capital of France|Paris", "Capital of Spain|Madrid")
            ' No SAPI here: the voice stays Nothing, and turning it on, reading aloud and answering fail nothing.
            Assert.Null(Asm.GetType("CyneTia.clsSpeech").GetField("speech").GetValue(Nothing))
            Find(form, "chkEnableVoice").Checked = True
            Assert.True(G("enableVoice"))
            Run(Nothing, "findNextQuestionToStudy")
            Run(form, "btnVoice_Click", Nothing, EventArgs.Empty)
            Run(form, "btnPlayAnswers_Click", Nothing, EventArgs.Empty)
            Find(form, "txtAnswer").Text = "Paris"
            Assert.StartsWith("Correct: ", Dialogs(Sub() Run(form, "btnNext_Click", Nothing, EventArgs.Empty)).Single())

            ' No tips: a click shows none. The tips file next to the program: a click shows one of its lines.
            CType(tips.GetField("tips").GetValue(Nothing), Microsoft.VisualBasic.Collection).Clear()
            Run(form, "txtTip_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Random Tips:", Find(form, "txtTip").Text)
            Dim folder = Path.GetDirectoryName(Asm.Location)
            Assert.True(tips.GetMethod("loadTipsFile").Invoke(Nothing, {folder & "\" & tips.GetField("tip_file").GetValue(Nothing)}))
            Run(form, "txtTip_Click", Nothing, EventArgs.Empty)
            Dim shown As String = Find(form, "txtTip").Text
            Assert.Contains(File.ReadAllLines(Path.Combine(folder, "SiteTips.txt")), Function(tip) shown.EndsWith(tip, StringComparison.OrdinalIgnoreCase))
        End Using
    End Sub
End Class
