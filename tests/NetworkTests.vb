Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Xunit

' Network jobs against loopback servers started here. Net.findServer (subnet scan) never runs:
' My.Settings.FindLanGames stays False, so the games' Load skips it.
Public Class NetworkTests
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Shared ReadOnly M As Type = Type.GetType("CyneTia.Module1, CyneTia", True)

    ' What frmStudy's Load sets up, then a fresh deck of (question, answer) pairs.
    Private Shared Function Study(ParamArray cards As String()) As Form
        Dim g As Type = Type.GetType("CyneTia.JC.Global, CyneTia", True)
        Dim main = NewForm("frmStudy")
        g.GetField("StudyForm").SetValue(Nothing, main)
        g.GetField("QuickStart").SetValue(Nothing, NewForm("frmQuickStart"))
        M.GetMethod("resetAll").Invoke(Nothing, Nothing)
        For i = 1 To cards.Length \ 2
            Card(i).questionText = cards(2 * i - 2)
            Card(i).answer = cards(2 * i - 1)
        Next
        M.GetField("questionCount").SetValue(Nothing, CShort(cards.Length \ 2))
        Return main
    End Function

    Private Shared Function NewForm(ByVal name As String) As Form
        Return CType(Activator.CreateInstance(Type.GetType("CyneTia." & name & ", CyneTia", True)), Form)
    End Function

    Private Shared Function Card(ByVal i As Integer) As Object
        Return CType(M.GetField("list").GetValue(Nothing), Array).GetValue(i)
    End Function

    Private Shared Function C(ByVal form As Form, ByVal name As String) As Object
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Run(ByVal form As Form, ByVal method As String, Optional ByVal e As EventArgs = Nothing)
        form.GetType().GetMethod(method, Flags).Invoke(form, {Nothing, If(e, EventArgs.Empty)})
    End Sub

    Private Shared Sub Pump(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(15)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    ' Runs a handler while a timer answers the dialogs it opens: input boxes (plain Forms on Mono) get
    ' the given texts in turn, message boxes Yes, the program's own OK boxes are closed.
    Private Shared Function Answering(ByVal form As Form, ByVal handler As String, ParamArray texts As String()) As Integer
        Dim pending As New Queue(Of String)(texts), boxes As Integer = 0
        Using typist As New Timer With {.Interval = 100}
            AddHandler typist.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                            If box.GetType().DeclaringType Is GetType(MessageBox) Then boxes += 1 : box.DialogResult = DialogResult.Yes
                                            If box.GetType() Is GetType(Form) Then box.Controls.OfType(Of TextBox)().First().Text = pending.Dequeue() : box.AcceptButton.PerformClick()
                                            If box.GetType().Name = "frmCorrect" Then boxes += 1 : box.Close()
                                        Next
                                    End Sub
            typist.Start()
            Run(form, handler)
        End Using
        Assert.Empty(pending)
        Return boxes
    End Function


    ' Joining needs JC.Net's hidden handshake word (Net.vb:230), so a second window can't join here (README); the
    ' host listens on 127.0.0.1 and handles a player's messages as they arrive.
    <Fact>
    Public Sub TriviaHostListensAsksGradesAndEnds()
        Using main = Study("Capital of France", "Paris", "Capital of Italy", "Rome"), host = NewForm("frmTrivia")
            host.Show()
            Answering(host, "btnHost_Click", "Quiz")
            Using probe As New Sockets.TcpClient("127.0.0.1", 1244)
                Assert.True(probe.Connected)
                ' One framed word that is not the handshake ends the host's reader; a bare close leaves it reading the
                ' closed stream, which fails on its thread half a minute later and stops the run.
                Dim net As Object = Activator.CreateInstance(Type.GetType("CyneTia.JC.Net, CyneTia", True))
                net.sendData(Text.Encoding.ASCII.GetBytes("probe"), probe.GetStream())
            End Using
            Dim arrive = Sub(message As String) host.GetType().GetMethod("RD", Flags).Invoke(host, {message})
            arrive("newplayer*Ada;g1")
            Pump(Function() C(host, "lstScores").Items.Count = 2)

            C(host, "txtMaxQuestions").Text = "1"
            host.GetType().GetProperty("tmrCountdown", Flags).GetValue(host).Interval = 50
            Run(host, "btnStart_Click")
            Pump(Function() C(host, "txtQuestion").Text <> String.Empty)
            Dim asked As Object = Card(host.GetType().GetField("currentQuestionID", Flags).GetValue(host))
            Assert.Equal(asked.questionText & "?", C(host, "txtQuestion").Text)

            arrive("clientanswer*g1;Ada;wrong")
            Pump(Function() C(host, "txtConsole").Text.Contains("Ada got the answer wrong."))
            arrive("clientanswer*g1;Ada;" & asked.answer)
            Pump(Function() C(host, "txtQuestion").Text = "Game over! Winner: Ada: 1")
            host.Close()
        End Using
        ' A score screen left without a name stays a player's window: the next question shows.
        Using main = Study("Capital of France", "Paris"), player = NewForm("frmTrivia")
            player.Show()
            Assert.Equal(2, Answering(player, "btnScoreScreen_Click_1", ""))
            player.GetType().GetMethod("RD", Flags).Invoke(player, {"startquestion*Capital of France?"})
            Assert.Equal("Capital of France?", C(player, "txtQuestion").Text)
        End Using
    End Sub

    ' Serves body to every request on a free loopback port; returns the address.
    Private Shared Function Serve(ByVal web As HttpListener, ByVal body As String) As String
        Dim url As String = "http://127.0.0.1:" & CoreClassesTests.FreePort() & "/"
        web.Prefixes.Add(url)
        web.Start()
        Task.Run(Sub()
                     Do  ' Ends with an exception once the listener is disposed.
                         Dim ctx = web.GetContext()
                         Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(body)
                         ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                         ctx.Response.Close()
                     Loop
                 End Sub)
        Return url
    End Function

    <Fact>
    Public Sub FactFinderAddsThePairsOfALocalPage()
        Using main = Study(), web As New HttpListener, finder = NewForm("frmFactFinder")
            finder.Show()
            C(finder, "txtUrl").Text = Serve(web, "<html><body><ul><li><b>Capital of France</b> <i>Paris</i></li><li><b>Capital of Italy</b> <i>Rome</i></li></ul></body></html>")
            For Each marker In {"BeginSection <ul>", "EndSection </ul>", "BeginQuestion <b>", "EndQuestion </b>", "BeginAnswer <i>", "EndAnswer </i>"}
                C(finder, "txt" & marker.Split(" "c)(0)).Text = marker.Split(" "c)(1)
            Next
            C(finder, "chkAddQuestions").Checked = True
            Run(finder, "btnProcess_Click")
            Assert.StartsWith("<Q>Capital of France</Q><ANSWER>Paris</ANSWER><Q>Capital of Italy</Q><ANSWER>Rome</ANSWER>", C(finder, "txtQuestions").Text)
            Assert.Equal({"Capital of France", "Paris", "Capital of Italy", "Rome", Nothing}, {Card(1).questionText, Card(1).answer, Card(2).questionText, Card(2).answer, Card(3).questionText})
        End Using
    End Sub

    <Fact>
    Public Sub SharedSetsAreSearchedPagedPreviewedAndAdded()
        Dim port As Integer = CoreClassesTests.FreePort()
        Dim service As HttpListener = SetsService.Start(Path.Combine(Path.GetDirectoryName(GetType(SetsService).Assembly.Location), "sets"), port)
        Dim settings = Type.GetType("CyneTia.My.MySettings, CyneTia", True).GetProperty("Default").GetValue(Nothing)
        CType(settings, System.Configuration.SettingsBase)("SharedSetsURL") = "http://127.0.0.1:" & port & "/web/viewContent.php"
        Using main = Study("Old question", "Old answer"), search As New CyneTia.frmContentSearch
            search.Show()
            Dim sets = C(search, "searchResultsDataGrid"), terms = C(search, "questionPreviewDataGrid")
            search.searchSets("zzz")
            Pump(Function() C(search, "lblSetsFound").Text = "Sets: 0" AndAlso sets.Rows.Count = 0)
            ' Each step waits for its preview, so no answer is still on its way.
            Dim shows = Function(rows As Integer, term As String) sets.Rows.Count = rows AndAlso terms.Rows.Count > 0 AndAlso terms.Rows(0).Cells(0).Value = term
            search.searchSets("a")
            Pump(Function() C(search, "lblPages").Text = "Page 1 of 2" AndAlso shows(5, "Paris"))
            Run(search, "nextPageBtn_Click")
            Pump(Function() C(search, "lblPages").Text = "Page 2 of 2" AndAlso shows(2, "Hello"))
            search.searchSets("planet")
            Pump(Function() shows(1, "Mercury") AndAlso C(search, "btnAdd").Enabled)
            C(search, "chkOverwriteData").Checked = True
            Assert.Equal(1, Answering(search, "btnAdd_Click"))
            Assert.Equal({"Closest planet to the sun", "Mercury", "Mars", Nothing}, {Card(1).questionText, Card(1).answer, Card(3).answer, Card(4).questionText})
        End Using
        service.Stop()
    End Sub

    <Fact>
    Public Sub UpdateFileAsksOnlyForANewerVersion()
        Using newer As New HttpListener, same As New HttpListener, query As New HttpListener
            Dim newerUrl As String = Serve(newer, "version=26" & vbCrLf & "forced=False" & vbCrLf & "updateurl=http://127.0.0.1/setup.exe" & vbCrLf)
            Dim info = CoreClasses.stxUpdater.getUpdateInfo(25, newerUrl)
            Assert.Equal({"26", "http://127.0.0.1/setup.exe"}, {CStr(info.version), info.updateURL})
            ' An update address with a query keeps its part after the equals sign.
            Assert.Equal("http://127.0.0.1/get.php?file=setup.exe", CoreClasses.stxUpdater.getUpdateInfo(25, Serve(query, "updateurl=http://127.0.0.1/get.php?file=setup.exe")).updateURL)
            ' A newer, the same and an unreachable version: only the newer one asks.
            Dim asked As New Concurrent.ConcurrentQueue(Of String)
            Dim updaters = {newerUrl, Serve(same, "version=25"), "http://127.0.0.1:" & CoreClassesTests.FreePort() & "/"}.Select(
                Function(url) New CoreClasses.stxUpdater(url, 25, Path.GetTempPath(), Sub() asked.Enqueue(url))).ToList()
            Threading.Thread.Sleep(12000)
            Assert.Equal({newerUrl}, asked)
        End Using
        ' A download that fails is not run as the installer: the failure is shown instead.
        Dim ran As Boolean = False, boxes As Integer = 0
        Using host As New Form, closer As New Timer With {.Interval = 100}
            host.Show() ' the download reports back on this thread
            AddHandler closer.Tick, Sub()
                                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().DeclaringType Is GetType(MessageBox)).ToList()
                                            boxes += 1 : box.DialogResult = DialogResult.OK
                                        Next
                                    End Sub
            closer.Start()
            Dim refused As String = "http://127.0.0.1:" & CoreClassesTests.FreePort() & "/setup.exe"
            Dim updater As New CoreClasses.stxUpdater(refused, 25, Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()), Sub() Return)
            updater.DownloadFile(refused, updater.localPath, Sub(text, progress) Return, Sub() ran = True)
            Pump(Function() boxes > 0)
        End Using
        Assert.False(ran)
    End Sub
End Class
