Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Xunit

' The network jobs on 127.0.0.1 against servers this test starts. Net.findServer (the subnet scan)
' never runs: My.Settings.FindLanGames keeps its default False, so the games' Load skips it.
Public Class NetworkTests
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Shared ReadOnly M As Type = Type.GetType("CyneTia.Module1, CyneTia", True)

    ''' <summary>The main window and Quick Start that Module1 and the forms refresh, as frmStudy's Load sets them.</summary>
    Private Shared Function StudyWindow() As Form
        Dim g As Type = Type.GetType("CyneTia.JC.Global, CyneTia", True)
        Dim study = CType(Activator.CreateInstance(Type.GetType("CyneTia.frmStudy, CyneTia", True)), Form)
        g.GetField("StudyForm").SetValue(Nothing, study)
        g.GetField("QuickStart").SetValue(Nothing, Activator.CreateInstance(Type.GetType("CyneTia.frmQuickStart, CyneTia", True)))
        Return study
    End Function

    Private Shared Sub SetCards(ParamArray cards As String())
        M.GetMethod("resetAll").Invoke(Nothing, Nothing)
        Dim list As Array = M.GetField("list").GetValue(Nothing)
        For i = 1 To cards.Length \ 2
            Dim q As Object = Activator.CreateInstance(Type.GetType("CyneTia.question, CyneTia", True))
            q.questionText = cards(2 * i - 2)
            q.answer = cards(2 * i - 1)
            list.SetValue(q, i)
        Next
        M.GetField("questionCount").SetValue(Nothing, CShort(cards.Length \ 2))
    End Sub

    Private Shared Function Card(ByVal i As Integer) As Object
        Return CType(M.GetField("list").GetValue(Nothing), Array).GetValue(i)
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Run(ByVal target As Object, ByVal method As String, ParamArray args As Object())
        target.GetType().GetMethod(method, Flags).Invoke(target, args)
    End Sub

    Private Shared Sub Pump(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(15)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    ''' <summary>Runs action and types the answers, in turn, into the input boxes it opens.</summary>
    Private Shared Sub Typing(ByVal action As Action, ParamArray answers As String())
        Dim pending As New Queue(Of String)(answers)
        Using typist As New Timer With {.Interval = 100}
            AddHandler typist.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                            If box.GetType() Is GetType(Form) AndAlso pending.Count > 0 Then
                                                box.Controls.OfType(Of TextBox)().First().Text = pending.Dequeue()
                                                box.AcceptButton.PerformClick()
                                            End If
                                        Next
                                    End Sub
            typist.Start()
            action()
        End Using
        Assert.Empty(pending)
    End Sub

    Private Shared Sub Enter(ByVal form As Form, ByVal box As String, ByVal text As String)
        Ctl(Of TextBox)(form, box).Text = text
        Run(form, box & "_KeyPress", Nothing, New KeyPressEventArgs(ChrW(13)))
    End Sub

    <Fact>
    Public Sub TriviaHostAndPlayerExchangeAQuestionAnAnswerAndChat()
        Using study = StudyWindow(), host As New CyneTia.frmTrivia, player As New CyneTia.frmTrivia
            SetCards("Capital of France", "Paris", "Capital of Italy", "Rome")
            host.Show()
            player.Show()
            Typing(Sub() Run(host, "btnHost_Click", Nothing, EventArgs.Empty), "Quiz")
            Typing(Sub() Run(player, "btnJoinByIP_Click", Nothing, EventArgs.Empty), "127.0.0.1", "Ada")
            Dim hostScores = Ctl(Of ListBox)(host, "lstScores"), playerScores = Ctl(Of ListBox)(player, "lstScores")
            Pump(Function() playerScores.Items.Count = 2 AndAlso hostScores.Items.Count = 2)

            Enter(player, "txtChat", "hello")
            Pump(Function() Ctl(Of TextBox)(host, "txtConsole").Text.Contains("Ada: hello") AndAlso Ctl(Of TextBox)(player, "txtConsole").Text.Contains("Ada: hello"))

            Ctl(Of TextBox)(host, "txtMaxQuestions").Text = "1"
            host.GetType().GetProperty("tmrCountdown", Flags).GetValue(host).Interval = 50
            Run(host, "btnStart_Click", Nothing, EventArgs.Empty)
            Pump(Function() Ctl(Of TextBox)(player, "txtQuestion").Text <> String.Empty AndAlso Ctl(Of TextBox)(host, "txtQuestion").Text <> String.Empty)
            Dim asked As Object = Card(host.GetType().GetField("currentQuestionID", Flags).GetValue(host))
            Assert.Equal(asked.questionText & "?", Ctl(Of TextBox)(player, "txtQuestion").Text)
            Assert.Equal(asked.questionText & "?", Ctl(Of TextBox)(host, "txtQuestion").Text)

            Enter(player, "txtAnswer", "wrong")
            Pump(Function() Ctl(Of TextBox)(host, "txtConsole").Text.Contains("Ada got the answer wrong."))
            Enter(player, "txtAnswer", asked.answer)
            Pump(Function() Ctl(Of TextBox)(player, "txtQuestion").Text = "Game over! Winner: Ada: 1")
            Assert.Equal("Ada: 1", playerScores.Items(0))
            Assert.Equal("Game over! Winner: Ada: 1", Ctl(Of TextBox)(host, "txtQuestion").Text)
            player.Close()
            host.Close()
        End Using
    End Sub

    ''' <summary>Serves body (text) to every request on a free loopback port; returns the address.</summary>
    Private Shared Function Serve(ByVal web As HttpListener, ByVal body As String) As String
        Dim url As String = "http://127.0.0.1:" & CoreClassesTests.FreePort() & "/"
        web.Prefixes.Add(url)
        web.Start()
        Dim answer As AsyncCallback = Nothing
        answer = Sub(ar)
                     Try
                         Dim ctx = web.EndGetContext(ar)
                         web.BeginGetContext(answer, Nothing)
                         Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(body)
                         ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                         ctx.Response.Close()
                     Catch
                     End Try
                 End Sub
        web.BeginGetContext(answer, Nothing)
        Return url
    End Function

    <Fact>
    Public Sub FactFinderAddsThePairsOfALocalPage()
        Using study = StudyWindow(), web As New HttpListener
            SetCards()
            Dim finder = CType(Activator.CreateInstance(Type.GetType("CyneTia.frmFactFinder, CyneTia", True)), Form)
            finder.Show()
            Ctl(Of TextBox)(finder, "txtUrl").Text = Serve(web, "<html><body><h1>Facts</h1><ul class=""facts""><li><b>Capital of France</b> <i>Paris</i></li>" &
                                                              "<li><b>Capital of Italy</b> <i>Rome</i></li></ul></body></html>")
            For Each marker In {"BeginSection=<ul class=""facts"">", "EndSection=</ul>", "BeginQuestion=<b>", "EndQuestion=</b>", "BeginAnswer=<i>", "EndAnswer=</i>"}
                Ctl(Of TextBox)(finder, "txt" & marker.Split("="c)(0)).Text = marker.Substring(marker.IndexOf("="c) + 1)
            Next
            Ctl(Of CheckBox)(finder, "chkAddQuestions").Checked = True
            Run(finder, "btnProcess_Click", Nothing, EventArgs.Empty)
            Assert.StartsWith("<Q>Capital of France</Q><ANSWER>Paris</ANSWER><Q>Capital of Italy</Q><ANSWER>Rome</ANSWER>", Ctl(Of TextBox)(finder, "txtQuestions").Text)
            Assert.Equal(2S, M.GetField("questionCount").GetValue(Nothing))
            Assert.Equal({"Capital of France", "Paris", "Capital of Italy", "Rome"}, {Card(1).questionText, Card(1).answer, Card(2).questionText, Card(2).answer})
            finder.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SharedSetsAreSearchedPagedPreviewedAndAdded()
        Dim settings = CType(Type.GetType("CyneTia.My.MySettings, CyneTia", True).GetProperty("Default").GetValue(Nothing), System.Configuration.ApplicationSettingsBase)
        Dim port As Integer = CoreClassesTests.FreePort()
        Dim service As HttpListener = SetsService.Start(Path.Combine(Path.GetDirectoryName(GetType(SetsService).Assembly.Location), "sets"), port)
        settings("SharedSetsURL") = "http://127.0.0.1:" & port & "/web/viewContent.php"
        Using study = StudyWindow(), search As New CyneTia.frmContentSearch
            SetCards("Old question", "Old answer")
            search.Show()
            Dim sets = Ctl(Of DataGridView)(search, "searchResultsDataGrid"), terms = Ctl(Of DataGridView)(search, "questionPreviewDataGrid")
            search.searchSets("zzz")
            Pump(Function() Ctl(Of Label)(search, "lblSetsFound").Text = "Sets: 0")
            Assert.Equal(0, sets.Rows.Count)

            search.searchSets("a")
            Pump(Function() Ctl(Of Label)(search, "lblPages").Text = "Page 1 of 2")
            Assert.Equal(5, sets.Rows.Count)
            Run(search, "nextPageBtn_Click", Nothing, EventArgs.Empty)
            Pump(Function() Ctl(Of Label)(search, "lblPages").Text = "Page 2 of 2" AndAlso sets.Rows.Count = 2 AndAlso Ctl(Of Label)(search, "lblTermsFound").Text = "Terms: 3")

            search.searchSets("planet")
            Pump(Function() sets.Rows.Count = 1 AndAlso terms.Rows.Count = 3 AndAlso search.Controls.Find("btnAdd", True)(0).Enabled)
            Assert.Equal("Mercury", terms.Rows(0).Cells(0).Value.ToString)
            Ctl(Of CheckBox)(search, "chkOverwriteData").Checked = True
            Dim asked As Integer = 0
            Using yes As New Timer With {.Interval = 200}
                AddHandler yes.Tick, Sub()
                                         For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                             If box.GetType().DeclaringType Is GetType(MessageBox) Then asked += 1 : box.DialogResult = DialogResult.Yes
                                         Next
                                     End Sub
                yes.Start()
                Run(search, "btnAdd_Click", Nothing, EventArgs.Empty)
            End Using
            Assert.Equal(1, asked)
            Assert.Equal(3S, M.GetField("questionCount").GetValue(Nothing))
            Assert.Equal("Closest planet to the sun", Card(1).questionText)
            Assert.Equal("Mercury", Card(1).answer)
        End Using
        service.Stop()
    End Sub

    <Fact>
    Public Sub UpdateFileAsksOnlyForANewerVersion()
        Using newer As New HttpListener, same As New HttpListener
            Dim newerUrl As String = Serve(newer, "version=26" & vbCrLf & "forced=False" & vbCrLf & "updateurl=http://127.0.0.1/setup.exe" & vbCrLf)
            Dim info = CoreClasses.stxUpdater.getUpdateInfo(25, newerUrl)
            Assert.Equal(26, info.version)
            Assert.Equal("http://127.0.0.1/setup.exe", info.updateURL)
            ' A newer, the same and an unreachable version; only the first asks.
            Dim asked As New Concurrent.ConcurrentQueue(Of String)
            Dim updaters = {newerUrl, Serve(same, "version=25" & vbCrLf), "http://127.0.0.1:" & CoreClassesTests.FreePort() & "/"}.Select(
                Function(url) New CoreClasses.stxUpdater(url, 25, Path.GetTempPath(), Sub() asked.Enqueue(url))).ToList()
            Threading.Thread.Sleep(12000)
            Assert.Equal({newerUrl}, asked)
        End Using
    End Sub
End Class
