Imports System.IO
Imports System.Reflection
Imports Xunit

' Study sets on the main window's default instance, whose Load (the licence gate) is unhooked:
' tests begin behind the gate. Message boxes are answered OK or Yes and file dialogs get a file name typed in.
Public Class SetsTests
    Private Const F As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Shared ReadOnly M As Type = Type.GetType("CyneTia.Module1, CyneTia", True)
    Private Shared ReadOnly Cards As String()() = {
        New String() {"Capital of France?", "Paris, France", "0", "0"}, New String() {"Café in English?", "Coffee", "0", "0"}, New String() {"2 + 2", "4", "0", "0"}, New String() {"Largest planet", "Jupiter", "0", "0"}}

    Private Shared Function Run(ByVal name As String, ParamArray args() As Object) As Object
        Return M.InvokeMember(name, BindingFlags.InvokeMethod Or F, Nothing, Nothing, args)
    End Function

    Private Shared Function Var(ByVal name As String) As Object
        Return M.GetField(name, F).GetValue(Nothing)
    End Function

    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType()
        While t.GetMember(name, F).Length = 0
            t = t.BaseType
        End While
        Return t.InvokeMember(name, BindingFlags.GetProperty Or BindingFlags.GetField Or F, Nothing, o, Nothing)
    End Function

    Private Shared Sub Handler(ByVal o As Object, ByVal name As String)
        o.GetType().GetMethod(name, F).Invoke(o, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Sub TypeCard(ByVal form As Form, ByVal question As String, ByVal answer As String)
        CType(Member(form, "txtQuestion"), TextBox).Text = question
        CType(Member(form, "txtAnswer"), TextBox).Text = answer
    End Sub

    ' My.Forms.frmStudy as JC.Global.StudyForm, on its study page with the answer box (fill in the blank), empty.
    Private Shared Function Study() As Form
        Dim form As Form = Member(Type.GetType("CyneTia.My.MyProject, CyneTia", True).GetProperty("Forms", F).GetValue(Nothing), "frmStudy")
        Dim g As Type = Type.GetType("CyneTia.JC.Global, CyneTia", True)
        g.GetField("StudyForm").SetValue(Nothing, form)
        g.GetField("QuickStart").SetValue(Nothing, Activator.CreateInstance(Type.GetType("CyneTia.frmQuickStart, CyneTia", True)))
        If Not form.Visible Then
            form.GetType().GetEvent("Load").RemoveEventHandler(form, [Delegate].CreateDelegate(GetType(EventHandler), form, form.GetType().GetMethod("frmStudy_Load", F)))
            form.Show()
            CType(Member(form, "tmrAutoSave"), Timer).Enabled = False ' the test ticks it itself
        End If
        M.GetField("fillInBlank", F).SetValue(Nothing, True)
        M.GetField("multipleChoice", F).SetValue(Nothing, False)
        Run("resetAll")
        M.GetField("studyNotes", F).SetValue(Nothing, "")
        CType(Member(form, "TabControl1"), TabControl).SelectTab(Member(form, "TabPage1"))
        Return form
    End Function

    Private Shared Sub AddCards(ByVal form As Form)
        For Each c In Cards
            TypeCard(form, c(0), c(1))
            Handler(form, "btnAdd_Click")
        Next
    End Sub

    Private Shared Function Card(ByVal i As Integer) As String()
        Dim q As Object = CType(Var("list"), Array).GetValue(i)
        Return {q.questionText, q.answer, CStr(q.timesRight), CStr(q.timesWrong)}
    End Function

    Private Shared Sub AssertCards(ByVal ParamArray expected()() As String)
        Assert.Equal(CShort(expected.Length), Var("questionCount"))
        For i As Integer = 1 To expected.Length
            Assert.Equal(expected(i - 1), Card(i))
        Next
    End Sub

    ' Runs the action while a timer answers OK or Yes to message boxes and types the queued names into file
    ' dialogs; returns the number of message boxes.
    Private Shared Function Answered(ByVal action As Action, ParamArray files() As String) As Integer
        Dim names As New Queue(Of String)(files)
        Dim done As New List(Of Form)
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each open As Form In Application.OpenForms.Cast(Of Form)().Except(done).ToList()
                                       If open.GetType().DeclaringType Is GetType(MessageBox) Then
                                           done.Add(open)
                                           open.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK" OrElse b.Text = "Yes").PerformClick()
                                       ElseIf open.GetType().DeclaringType Is GetType(CommonDialog) AndAlso open.Visible Then
                                           done.Add(open)
                                           Dim d As Object = Member(open, "owner")
                                           CType(Member(d, "fileNameComboBox"), ComboBox).Text = names.Dequeue()
                                           CType(Member(d, "openSaveButton"), Button).PerformClick()
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return done.Count - files.Length
    End Function

    Private Shared Function TempFile(ByVal name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName().Replace(".", "")) ' no dot: Save As checks the whole path for one
        Directory.CreateDirectory(folder)
        Return Path.Combine(folder, name)
    End Function

    <Fact>
    Public Sub SaveAsAutosaveNewAndOpenKeepEveryCardWithItsStatistics()
        Dim form = Study()
        AddCards(form)
        CType(Var("list"), Array).GetValue(2).timesRight = 3S
        ' A name typed without an extension gets .stx appended.
        Dim setFile = TempFile("set.stx")
        Answered(Sub() Handler(form, "mnuSaveAs_Click"), setFile.Replace(".stx", ""))
        Assert.Equal(setFile, Member(form, "fullPath"))
        ' Every sixth tick of the autosave timer saves to the open setFile.
        TypeCard(form, "Smallest planet", "Mercury")
        Handler(form, "btnAdd_Click")
        For tick As Integer = 1 To 6
            Handler(form, "tmrAutoSave_Tick")
        Next
        ' Closing with a change unsaved asks first; Yes saves it and lets the window close.
        TypeCard(form, "Hottest planet", "Venus")
        Handler(form, "btnAdd_Click")
        Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Assert.Equal(1, Answered(Sub() form.GetType().GetMethod("frmStudy_FormClosing", F).Invoke(form, {form, closing})))
        Assert.False(closing.Cancel)
        Assert.Contains("Venus", File.ReadAllText(setFile))
        ' New asks about the unsaved change; OK goes on and clears the set.
        Assert.Equal(1, Answered(Sub() Handler(form, "mnuNew_Click")))
        Assert.Equal(0S, Var("questionCount"))
        Run("openUnicode", setFile)
        AssertCards(Cards(0), {"Café in English?", "Coffee", "3", "0"}, Cards(2), Cards(3), {"Smallest planet", "Mercury", "0", "0"}, {"Hottest planet", "Venus", "0", "0"})
        ' The set open on the list page, as Open and Add leave it: opening with a change unsaved asks too, and OK saves it first.
        form.GetType().GetMethod("updateFileName", F).Invoke(form, {setFile})
        Run("findNextQuestionToStudy")
        CType(Member(form, "TabControl1"), TabControl).SelectedIndex = 1
        TypeCard(form, "Ringed planet", "Saturn")
        Handler(form, "btnAdd_Click")
        Assert.Equal(1, Answered(Sub() form.GetType().GetMethod("loadStudyFile").Invoke(form, {setFile})))
        Assert.Contains("Saturn", File.ReadAllText(setFile))
    End Sub

    <Fact>
    Public Sub OpenReadsALegacyTextFileAsTheCommandLineGivesIt()
        Dim form = Study()
        Dim setFile = TempFile("old set.stx")
        File.WriteAllBytes(setFile, Text.Encoding.Default.GetBytes(Join({"2", Cards(0)(0), Cards(0)(1), "2,1", Cards(1)(0), Cards(1)(1), "0,3", ""}, vbCrLf)))
        form.GetType().GetMethod("loadStudyFile").Invoke(form, {setFile})
        AssertCards({"Capital of France?", "Paris, France", "2", "1"}, {"Café in English?", "Coffee", "0", "3"})
        Assert.Equal(setFile, Member(form, "fullPath"))
    End Sub

    <Fact>
    Public Sub XmlSetsAreReadInUtf16AndUtf8AndEmptyCardsAreSkipped()
        Dim xml = "<studyDeck><studyQuestion><axQ>Café in English?</axQ><answer>Coffee</answer><timesRight>1</timesRight><timesWrong>2</timesWrong></studyQuestion>" &
                  "<studyQuestion><axQ>No answer</axQ><answer></answer></studyQuestion></studyDeck>"
        For Each enc In New Text.Encoding() {New Text.UnicodeEncoding(True, True), New Text.UTF8Encoding(False)}
            Study()
            Dim setFile = TempFile("set.stx")
            File.WriteAllText(setFile, xml, enc)
            Run("openUnicode", setFile)
            AssertCards({"Café in English?", "Coffee", "1", "2"})
        Next
    End Sub

    <Fact>
    Public Sub ImportTakesTheChosenColumnsFromATabAndACommaFile()
        For Each sep In {vbTab, ","}
            Dim form = Study()
            Dim setFile = TempFile(If(sep = vbTab, "set.tsv", "set.csv"))
            File.WriteAllText(setFile, """Paris, France""" & sep & "Capital of France?" & sep & """Lyon" & sep & " France""" & vbCrLf & "Coffee" & sep & "Café in English?" & vbCrLf & sep & "No answer" & vbCrLf)
            Handler(form, "mnuImport_Click")
            Dim import As Form = Application.OpenForms("frmInportColumns")
            Answered(Sub() Handler(import, "btnBrowse_Click"), setFile)
            Dim grid As DataGridView = Member(import, "DataGridView1")
            Assert.Equal({"Question", "Lyon" & sep & " France"}, {grid(0, 0).Value, grid(2, 1).Value})
            grid(0, 0).Value = "Correct Answer"
            grid(1, 0).Value = "Question"
            grid(2, 0).Value = "Incorrect Answer"
            ' Browse marks the set as changed, so Import asks first.
            Assert.Equal(1, Answered(Sub() Handler(import, "btnImport_Click")))
            AssertCards(Cards(0), Cards(1))
            ' A quoted separator in a later column comes back as the separator.
            Assert.Equal("Lyon" & sep & " France", CType(Var("list"), Array).GetValue(1).extraSteps(0).text)
        Next
    End Sub

    <Fact>
    Public Sub ExportCsvHoldsEveryCardInOrder()
        AddCards(Study())
        Dim setFile = TempFile("set.csv")
        Run("exportCSV", setFile)
        Dim lines = File.ReadAllLines(setFile)
        Assert.Equal(Cards.Length, lines.Length)
        For i As Integer = 0 To lines.Length - 1
            Assert.Contains(Cards(i)(0), lines(i))
            Assert.Contains(Cards(i)(1), lines(i))
        Next
    End Sub

    <Fact>
    Public Sub CardListAddsEditsDeletesReversesAndResets()
        Dim form = Study()
        AddCards(form)
        TypeCard(form, "No answer", "")
        Handler(form, "btnAdd_Click")
        Dim view As Form = Application.OpenForms("frmViewAll")
        Dim grid As DataGridView = Member(view, "questionList")
        Assert.Equal(4, grid.Rows.Count)

        ' Double-click a row, edit the card and close: it is written back and the list refreshed.
        view.GetType().GetMethod("questionList_CellDoubleClick", F).Invoke(view, {grid, New DataGridViewCellEventArgs(0, 1)})
        Dim edit As Form = Application.OpenForms("frmEditQuestions")
        CType(Member(edit, "txtAnswer"), TextBox).Text = "Café au lait"
        Handler(edit, "btnClose_Click")
        Assert.Equal("Café au lait", grid(1, 1).Value)

        ' Delete moves the last card into the freed place; a card added next takes a slot of its own.
        CType(Var("list"), Array).GetValue(3).timesWrong = 2S
        M.GetField("currentPos", F).SetValue(Nothing, 1L)
        Handler(form, "toolStripDelete_Click")
        TypeCard(form, "Smallest planet", "Mercury")
        Handler(form, "btnAdd_Click")
        AssertCards(Cards(3), {"Café in English?", "Café au lait", "0", "0"}, {"2 + 2", "4", "0", "2"}, {"Smallest planet", "Mercury", "0", "0"})

        Answered(Sub() Handler(form, "mnuSwitch_Click"))
        Answered(Sub() Handler(form, "mnuResetMastered_Click"))
        AssertCards({"Jupiter", "Largest planet", "0", "0"}, {"Café au lait", "Café in English?", "0", "0"}, {"4", "2 + 2", "0", "0"}, {"Mercury", "Smallest planet", "0", "0"})
    End Sub

    <Fact>
    Public Sub NotesAreSavedWithTheSetAndComeBackOnOpen()
        Dim form = Study()
        AddCards(form)
        Handler(form, "GlassButton1_Click")
        Dim notes As Form = Application.OpenForms("frmNotes")
        CType(Member(notes, "txtNotes"), TextBox).Text = "Learn the capitals first; café is French."
        notes.Close()
        Dim setFile = TempFile("set.stx")
        Answered(Sub() Handler(form, "mnuSaveAs_Click"), setFile)
        Handler(form, "mnuNew_Click")
        Assert.Equal("", Var("studyNotes"))
        Run("openUnicode", setFile)
        Handler(form, "GlassButton1_Click")
        notes = Application.OpenForms("frmNotes")
        Assert.Equal("Learn the capitals first; café is French.", CType(Member(notes, "txtNotes"), TextBox).Text)
        notes.Close()
    End Sub
End Class
