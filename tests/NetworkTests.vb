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
        SetCards("Capital of France", "Paris", "Capital of Italy", "Rome")
        Using study = StudyWindow(), host As New CyneTia.frmTrivia, player As New CyneTia.frmTrivia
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
End Class
