Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports Xunit

' Printing, worksheets and web tests on a 10-card set through frmStudy's handlers. Mono previews only on an
' installed printer, so each PrintPage handler is raised page by page on a Letter bitmap (1 px = 1/100 inch). The
' save dialogs are answered and the program's messages (nothing can open the saved file here) closed from a timer.
Public Class PrintTests
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Shared ReadOnly M As Type = Type.GetType("CyneTia.Module1, CyneTia", True)

    Private Shared Function NewStudy() As Form
        Dim form = CType(Activator.CreateInstance(Type.GetType("CyneTia.frmStudy, CyneTia", True)), Form)
        Dim cards = CType(M.GetField("list").GetValue(Nothing), Array)
        For i = 1 To 10
            Dim q As Object = Activator.CreateInstance(Type.GetType("CyneTia.question, CyneTia", True))
            q.questionText = "Question " & i
            q.answer = "Answer " & i
            cards.SetValue(q, i)
        Next
        M.GetField("questionCount").SetValue(Nothing, 10S)
        Return form
    End Function

    Private Shared Function Field(ByVal form As Form, ByVal name As String) As Object
        Return form.GetType().GetField(name, Flags).GetValue(form)
    End Function

    ' What the print menu handlers set before a job: the first card, and a new order for the tests.
    Private Shared Sub StartJob(ByVal form As Form)
        For Each name In {"aji", "printQestionIndex", "printingPrintedCount"}
            form.GetType().GetField(name, Flags).SetValue(form, 1)
        Next
        For Each name In {"qIndexSheet", "aIndexSheet"}
            Dim order(3000) As Integer
            M.GetMethod("schuffleDeck").Invoke(Nothing, {order})
            form.GetType().GetField(name, Flags).SetValue(form, order)
        Next
    End Sub

    Private Shared Function Print(ByVal form As Form, ByVal doc As String) As List(Of Bitmap)
        Dim document = CType(form.GetType().GetProperty(doc, Flags).GetValue(form), PrintDocument)
        Dim pages As New List(Of Bitmap)
        Dim args As PrintPageEventArgs
        Do
            pages.Add(New Bitmap(850, 1100))
            Dim g = Graphics.FromImage(pages.Last())
            g.Clear(Color.White)
            args = New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New PageSettings())
            GetType(PrintDocument).GetMethod("OnPrintPage", Flags).Invoke(document, {args})
        Loop While args.HasMorePages And pages.Count < 40
        Return pages
    End Function

    ' Rows inked from x 400 to the right margin: rules under question-sheet rows and fill-in-the-blank questions.
    Private Shared Function Rules(ByVal pages As List(Of Bitmap)) As Integer
        Return pages.Sum(Function(p) Enumerable.Range(0, p.Height).Count(Function(y) Enumerable.Range(400, 350).All(Function(x) p.GetPixel(x, y).R < 128)))
    End Function

    <Fact>
    Public Sub EachPrintLaysOutTheTenCardsAcrossItsPages()
        Using form = NewStudy()
            StartJob(form)
            Dim sheet = Print(form, "prtQuestAnsSheet")
            Assert.Equal(1, sheet.Count)
            Assert.Equal(11, Rules(sheet)) ' under the title and under each card
            Assert.Equal(2, Print(form, "prtNotCards").Count)
            Assert.Equal(1, Field(form, "aji"))
            Assert.Equal(8, Print(form, "prtAvery").Count) ' fronts and backs, three cards a page
            StartJob(form)
            Assert.Equal(20, Print(form, "prt3x5").Count) ' each card's front, then its back

            ' A question that does not fit opens the next page instead of being skipped. Every page keeps the
            ' version the menu chose, so the answer key shows the header's.
            form.GetType().GetField("globalTestVer", Flags).SetValue(form, 4242L)
            Dim fillIn = Print(form, "prtFillInTheBlank")
            Assert.True(fillIn.Count > 1)
            Assert.Equal(10, Rules(fillIn))
            Assert.Equal(1, Field(form, "printQestionIndex"))
            Assert.Equal(4242L, Field(form, "globalTestVer"))
            Assert.True(Print(form, "prtMultipleChoice").Count > 1)
            Assert.Equal(1, Field(form, "printQestionIndex"))
            Assert.Equal(4242L, Field(form, "globalTestVer"))
            ' A second matching job, as after its preview, prints the header and answer column again.
            Dim matching = Print(form, "prtMatching").Count
            Assert.True(matching > 1)
            Assert.Equal(matching, Print(form, "prtMatching").Count)
            Assert.Equal(1, Print(form, "prtAnswers").Count)
        End Using
    End Sub

    ' Runs a handler that asks for a file: the save dialog gets the name, other windows are closed.
    Private Shared Sub SaveAs(ByVal form As Form, ByVal handler As String, ByVal file As String)
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        For Each open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                            Dim save = open.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save")
                                            If save Is Nothing Then
                                                open.Close()
                                            Else
                                                open.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = file
                                                save.PerformClick()
                                            End If
                                        Next
                                    End Sub
            closer.Start()
            Dim method = If(form.GetType().GetMethod(handler, Flags), M.GetMethod(handler, Flags))
            method.Invoke(If(method.IsStatic, Nothing, form), {Nothing, EventArgs.Empty}.Take(method.GetParameters().Length).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub EachWorksheetFileHoldsEveryCard()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Using form = NewStudy()
            For Each handler In {"mnuSaveStudySheet_Click", "mnuSaveFillInTheBlank_Click", "mnuSaveMultipleChoice_Click", "mnuSaveNoteCards_Click"}
                SaveAs(form, handler, Path.Combine(folder, handler & ".txt"))
                ' The study sheet's extension check and extension are hidden strings: its name gets a token.
                Dim text = File.ReadAllText(Directory.GetFiles(folder, handler & "*").Single())
                For i = 1 To 10
                    Assert.Contains("Question " & i, text)
                    Assert.Contains("Answer " & i, text)
                Next
            Next
            ' The matching worksheet's name gets ".txt" when it has none.
            SaveAs(form, "mnuSaveMatching_Click", Path.Combine(folder, "matching"))
            Assert.Contains("Question 10", File.ReadAllText(Path.Combine(folder, "matching.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub EachWebTestHoldsEveryCard()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Using form = NewStudy()
            For Each generator In {"generateFillInBlankHTML.html", "GenerateMultipleHTML.html", "GenerateHangMan.vb", "GenerateWordSearch.rtf"}
                Dim file = Path.Combine(folder, generator)
                SaveAs(form, Path.GetFileNameWithoutExtension(generator), file)
                Dim text = IO.File.ReadAllText(file)
                For i = 1 To 10
                    Assert.Contains("Question " & i, text)
                    Assert.Contains("Answer " & i, text)
                Next
            Next
        End Using
    End Sub
End Class
