Imports System.IO
Imports System.Reflection
Imports Xunit

' Study sets (issue 7): the main window's default instance drives New, Save, Open, import, export
' and the card list; message boxes are answered OK and file dialogs get their file name typed in.
Public Class SetsTests
    Private Const F As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Shared ReadOnly M As Type = Type.GetType("CyneTia.Module1, CyneTia", True)
    Private Shared ReadOnly Cards As String(,) = {{"Capital of France?", "Paris, France"}, {"Café in English?", "Coffee"}, {"2 + 2", "4"}, {"Largest planet", "Jupiter"}}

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

    ' The main window as the program makes it (My.Forms.frmStudy, JC.Global.StudyForm), with an empty set.
    Private Shared Function Study() As Form
        Dim forms As Object = Type.GetType("CyneTia.My.MyProject, CyneTia", True).GetProperty("Forms", F).GetValue(Nothing)
        Dim form As Form = Member(forms, "frmStudy")
        Dim g As Type = Type.GetType("CyneTia.JC.Global, CyneTia", True)
        g.GetField("StudyForm").SetValue(Nothing, form)
        g.GetField("QuickStart").SetValue(Nothing, Activator.CreateInstance(Type.GetType("CyneTia.frmQuickStart, CyneTia", True)))
        If Not form.Visible Then
            Dim load = form.GetType().GetMethod("frmStudy_Load", F)
            form.GetType().GetEvent("Load").RemoveEventHandler(form, [Delegate].CreateDelegate(GetType(EventHandler), form, load))
            form.Show()
        End If
        M.GetField("fillInBlank", F).SetValue(Nothing, True)
        M.GetField("multipleChoice", F).SetValue(Nothing, False)
        Run("resetAll")
        M.GetField("studyNotes", F).SetValue(Nothing, "")
        Return form
    End Function

    Private Shared Sub AddCards(ByVal form As Form)
        Dim pages As TabControl = Member(form, "TabControl1")
        pages.SelectTab(Member(form, "TabPage1"))
        For i As Integer = 0 To Cards.GetUpperBound(0)
            CType(Member(form, "txtQuestion"), TextBox).Text = Cards(i, 0)
            CType(Member(form, "txtAnswer"), TextBox).Text = Cards(i, 1)
            Handler(form, "btnAdd_Click")
        Next
    End Sub

    Private Shared Function Card(ByVal i As Integer) As String()
        Dim q As Object = CType(Var("list"), Array).GetValue(i)
        Return {q.questionText, q.answer, CStr(q.timesRight), CStr(q.timesWrong)}
    End Function

    ' Runs the action while a timer answers OK to message boxes and types the queued names into file dialogs.
    Private Shared Function Answered(ByVal action As Action, ParamArray files() As String) As Integer
        Dim names As New Queue(Of String)(files)
        Dim done As New List(Of Form)
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each open As Form In Application.OpenForms.Cast(Of Form)().Except(done).ToList()
                                       If open.GetType().Name = "frmCorrect" Then
                                           done.Add(open)
                                           open.Close()
                                       ElseIf open.GetType().DeclaringType Is GetType(MessageBox) Then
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
        Return done.Where(Function(b) b.GetType().DeclaringType Is GetType(MessageBox)).Count()
    End Function

    Private Shared Function TempFile(ByVal name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return Path.Combine(folder, name)
    End Function

    Private Shared Sub AssertCards(ByVal ParamArray expected()() As String)
        Assert.Equal(CShort(expected.Length), Var("questionCount"))
        For i As Integer = 1 To expected.Length
            Assert.Equal(expected(i - 1), Card(i))
        Next
    End Sub

    Private Shared Sub SetStats(ByVal i As Integer, ByVal right As Short, ByVal wrong As Short)
        Dim q As Object = CType(Var("list"), Array).GetValue(i)
        q.timesRight = right
        q.timesWrong = wrong
    End Sub

    <Fact>
    Public Sub SaveAsAutosaveNewAndOpenKeepEveryCardWithItsStatistics()
        Dim form = Study()
        AddCards(form)
        SetStats(2, 3, 1)
        Dim file = TempFile("set.stx")
        Answered(Sub() Handler(form, "mnuSaveAs_Click"), file)
        Assert.Equal(file, Member(form, "fullPath"))
        ' Every sixth tick of the autosave timer saves to the open file.
        CType(Member(form, "txtQuestion"), TextBox).Text = "Smallest planet"
        CType(Member(form, "txtAnswer"), TextBox).Text = "Mercury"
        Handler(form, "btnAdd_Click")
        For tick As Integer = 1 To 6
            Handler(form, "tmrAutoSave_Tick")
        Next
        ' New asks about the unsaved change; OK goes on and clears the set.
        Assert.Equal(1, Answered(Sub() Handler(form, "mnuNew_Click")))
        Assert.Equal(0S, Var("questionCount"))
        Run("openUnicode", file)
        AssertCards({"Capital of France?", "Paris, France", "0", "0"}, {"Café in English?", "Coffee", "3", "1"}, {"2 + 2", "4", "0", "0"}, {"Largest planet", "Jupiter", "0", "0"}, {"Smallest planet", "Mercury", "0", "0"})
    End Sub

    <Fact>
    Public Sub OpenReadsALegacyTextFileAsTheCommandLineGivesIt()
        Dim form = Study()
        Dim file = TempFile("old set.stx")
        IO.File.WriteAllBytes(file, Text.Encoding.Default.GetBytes("2" & vbCrLf & "Capital of France?" & vbCrLf & "Paris, France" & vbCrLf & "2,1" & vbCrLf & "Café in English?" & vbCrLf & "Coffee" & vbCrLf & "0,3" & vbCrLf))
        form.GetType().GetMethod("loadStudyFile").Invoke(form, {file})
        AssertCards({"Capital of France?", "Paris, France", "2", "1"}, {"Café in English?", "Coffee", "0", "3"})
        Assert.Equal(file, Member(form, "fullPath"))
    End Sub

    <Fact>
    Public Sub XmlSetsAreReadInUtf16AndUtf8AndEmptyCardsAreSkipped()
        Dim xml = "<studyDeck><studyQuestion><axQ>Café in English?</axQ><answer>Coffee</answer><timesRight>1</timesRight><timesWrong>2</timesWrong></studyQuestion>" &
                  "<studyQuestion><axQ>No answer</axQ><answer></answer></studyQuestion><studyNotes><studyNotesXML>Read me</studyNotesXML></studyNotes></studyDeck>"
        For Each enc In New Text.Encoding() {New Text.UnicodeEncoding(True, True), New Text.UTF8Encoding(False)}
            Study()
            Dim file = TempFile("set.stx")
            IO.File.WriteAllText(file, xml, enc)
            Run("openUnicode", file)
            AssertCards({"Café in English?", "Coffee", "1", "2"})
        Next
    End Sub

    <Fact>
    Public Sub ImportTakesTheChosenColumnsFromATabAndACommaFile()
        For Each kind In {"tsv", "csv"}
            Dim form = Study()
            Dim file = TempFile("set." & kind)
            Dim sep = If(kind = "tsv", vbTab, ",")
            IO.File.WriteAllText(file, """Paris, France""" & sep & "Capital of France?" & vbCrLf & "Coffee" & sep & "Café in English?" & vbCrLf & sep & "No answer" & vbCrLf)
            Dim import As Form = Activator.CreateInstance(Type.GetType("CyneTia.frmInportColumns, CyneTia", True))
            import.Show()
            Answered(Sub() Handler(import, "btnBrowse_Click"), file)
            Dim grid As DataGridView = Member(import, "DataGridView1")
            Assert.Equal("Question", grid(0, 0).Value)
            grid(0, 0).Value = "Correct Answer"
            grid(1, 0).Value = "Question"
            ' Browse marks the set as changed, so Import asks first.
            Assert.Equal(1, Answered(Sub() Handler(import, "btnImport_Click")))
            AssertCards({"Capital of France?", "Paris, France", "0", "0"}, {"Café in English?", "Coffee", "0", "0"})
        Next
    End Sub

    <Fact>
    Public Sub ExportCsvHoldsEveryCardInOrder()
        AddCards(Study())
        Dim file = TempFile("set.csv")
        Run("exportCSV", file)
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal(Cards.GetLength(0), lines.Length)
        For i As Integer = 0 To lines.Length - 1
            Assert.Contains(Cards(i, 0), lines(i))
            Assert.Contains(Cards(i, 1), lines(i))
        Next
    End Sub

    <Fact>
    Public Sub CardListAddsEditsDeletesReversesAndResets()
        Dim form = Study()
        AddCards(form)
        CType(Member(form, "txtQuestion"), TextBox).Text = "No answer"
        Handler(form, "btnAdd_Click")
        Dim view As Form = Member(Member(Type.GetType("CyneTia.My.MyProject, CyneTia", True).GetProperty("Forms", F).GetValue(Nothing), "frmViewAll"), "questionList").FindForm()
        Dim grid As DataGridView = Member(view, "questionList")
        Assert.Equal(4, grid.Rows.Count)
        Assert.Equal("Coffee", grid(1, 1).Value)

        ' Double-click a row, edit the card and close: it is written back and the list refreshed.
        view.GetType().GetMethod("questionList_CellDoubleClick", F).Invoke(view, {grid, New DataGridViewCellEventArgs(0, 1)})
        Dim edit As Form = Application.OpenForms("frmEditQuestions")
        CType(Member(edit, "txtAnswer"), TextBox).Text = "Café au lait"
        Handler(edit, "btnClose_Click")
        Assert.Equal("Café au lait", grid(1, 1).Value)

        SetStats(3, 5, 2)
        M.GetField("currentPos", F).SetValue(Nothing, 1S)
        Handler(form, "toolStripDelete_Click")
        CType(Member(form, "txtQuestion"), TextBox).Text = "Smallest planet"
        CType(Member(form, "txtAnswer"), TextBox).Text = "Mercury"
        Handler(form, "btnAdd_Click")
        AssertCards({"Largest planet", "Jupiter", "0", "0"}, {"Café in English?", "Café au lait", "0", "0"}, {"2 + 2", "4", "5", "2"}, {"Smallest planet", "Mercury", "0", "0"})

        Answered(Sub() Handler(form, "mnuSwitch_Click"))
        Answered(Sub() Handler(form, "mnuResetMastered_Click"))
        AssertCards({"Jupiter", "Largest planet", "0", "0"}, {"Café au lait", "Café in English?", "0", "0"}, {"4", "2 + 2", "0", "0"}, {"Mercury", "Smallest planet", "0", "0"})
    End Sub

    <Fact>
    Public Sub NotesAreSavedWithTheSetAndComeBackOnOpen()
        Dim form = Study()
        AddCards(form)
        Dim notes As Form = Activator.CreateInstance(Type.GetType("CyneTia.frmNotes, CyneTia", True))
        notes.Show()
        CType(Member(notes, "txtNotes"), TextBox).Text = "Learn the capitals first; café is French."
        notes.Close()
        Dim file = TempFile("set.stx")
        Answered(Sub() Handler(form, "mnuSaveAs_Click"), file)
        Handler(form, "mnuNew_Click")
        Assert.Equal("", Var("studyNotes"))
        Run("openUnicode", file)
        notes = Activator.CreateInstance(notes.GetType())
        notes.Show()
        Assert.Equal("Learn the capitals first; café is French.", CType(Member(notes, "txtNotes"), TextBox).Text)
        notes.Close()
    End Sub
End Class
