Imports System.Reflection
Imports Xunit

' The single-player games on a four-card set, through their own handlers. The quiz dialogs of
' askAQuestion (typed answers) are answered and the result and message dialogs closed from a timer.
Public Class GamesTests
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Shared ReadOnly M As Type = Type.GetType("CyneTia.Module1, CyneTia", True)

    Private Shared Function Game(ByVal name As String) As Form
        ' The main window that Module1 refreshes, as frmStudy's Load sets it.
        Dim main = Type.GetType("CyneTia.JC.Global, CyneTia", True).GetField("StudyForm")
        If main.GetValue(Nothing) Is Nothing OrElse CType(main.GetValue(Nothing), Form).IsDisposed Then main.SetValue(Nothing, Activator.CreateInstance(Type.GetType("CyneTia.frmStudy, CyneTia", True)))
        M.GetField("fillInBlank").SetValue(Nothing, True)
        M.GetField("multipleChoice").SetValue(Nothing, False)
        Dim list = CType(M.GetField("list").GetValue(Nothing), Array)
        For i = 1 To 4
            Dim q As Object = Activator.CreateInstance(Type.GetType("CyneTia.question, CyneTia", True))
            q.questionText = "Question " & i
            q.answer = "Answer " & i
            list.SetValue(q, i)
        Next
        M.GetField("questionCount").SetValue(Nothing, 4S)
        M.GetField("currentPos").SetValue(Nothing, 1L)
        Return CType(Activator.CreateInstance(Type.GetType("CyneTia." & name & ", CyneTia", True)), Form)
    End Function

    Private Shared Function Card(ByVal i As Integer) As Object
        Return CType(M.GetField("list").GetValue(Nothing), Array).GetValue(i)
    End Function

    Private Shared Function Field(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, Flags).GetValue(o)
    End Function

    Private Shared Sub SetField(ByVal o As Object, ByVal name As String, ByVal value As Object)
        o.GetType().GetField(name, Flags).SetValue(o, value)
    End Sub

    Private Shared Function Run(ByVal o As Object, ByVal name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function

    Private Shared Function Ints(ParamArray values As Object()) As Integer()
        Return values.Select(Function(v) CInt(v)).ToArray()
    End Function

    Private Shared Function Ctl(ByVal form As Form, ByVal name As String) As Control
        Return CType(form.GetType().GetProperty(name, Flags).GetValue(form), Control)
    End Function

    ' Runs play while a timer types the asked card's answer (or a wrong one) and closes frmCorrect and message boxes;
    ' returns the texts of the frmCorrect boxes.
    Private Shared Function Answering(ByVal right As Boolean, ByVal play As Action) As List(Of String)
        Dim seen As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                            If f.GetType().Name = "frmAskQuestion" Then
                                                Ctl(f, "txtAnswer").Text = If(right, Card(CInt(M.GetField("currentPos").GetValue(Nothing))).answer, "no idea")
                                                CType(Ctl(f, "btnClose"), Button).PerformClick()
                                            ElseIf f.GetType().Name = "frmCorrect" OrElse f.GetType().DeclaringType Is GetType(MessageBox) Then
                                                If f.GetType().Name = "frmCorrect" And f.Visible Then seen.Add(Ctl(f, "lblQuestion").Text)
                                                f.Close()
                                            End If
                                        Next
                                    End Sub
            closer.Start()
            play()
        End Using
        Return seen
    End Function

    <Fact>
    Public Sub FlashCardsGradeTheShownCardAndOpenTheViewer()
        Using form = Game("frmFlashcards")
            M.GetField("currentPos").SetValue(Nothing, 3L)
            form.Show()
            Assert.Equal("Question 1", Ctl(form, "txtQuestion").Text)
            CType(Ctl(form, "btnCorrect"), Button).PerformClick()
            Assert.Equal({1, 1}, Ints(Card(1).timesRight, Card(1).streak))
            Assert.Equal(0, CInt(Card(3).timesRight))
            Dim shown As Integer = Field(form, "currentQuestion")
            Assert.Equal("Question " & shown, Ctl(form, "txtQuestion").Text)
            Card(shown).streak = 2
            CType(Ctl(form, "btnWrong"), Button).PerformClick()
            Assert.Equal({1, 0}, Ints(Card(shown).timesWrong, Card(shown).streak))
            CType(Ctl(form, "GlassButton1"), Button).PerformClick()
            Dim viewer = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "frmFlashCardViewer")
            Assert.Equal("Question 1", Ctl(viewer, "lblCard").Text)
            viewer.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MazeWallsStopGatesAskAndTheExitLoadsTheNextLevel()
        Using form = Game("frmMaze")
            form.Show()
            Dim maze = M.GetField("mazeMap").GetValue(Nothing)
            Dim map = CType(maze.map, Short(,))
            Assert.Equal(1S, map(12, 12))
            Dim press = Sub(key As Keys) GetType(Control).GetMethod("OnKeyDown", Flags).Invoke(form, {New KeyEventArgs(key)})
            map(13, 12) = 9 : map(11, 12) = 25 : map(11, 11) = 26
            press(Keys.Right)
            Assert.Equal(12, CInt(Field(form, "xJeff")))
            Answering(False, Sub() press(Keys.Left))
            Assert.Equal({12, 0}, Ints(Field(form, "xJeff"), Field(form, "levelScore")))
            Answering(True, Sub() press(Keys.Left))
            Assert.Equal({11, 10}, Ints(Field(form, "xJeff"), Field(form, "levelScore")))
            Answering(True, Sub() press(Keys.Up))
            Assert.Equal(1, CInt(maze.level))
            Assert.Equal({12, 12}, Ints(Field(form, "xJeff"), Field(form, "yJeff")))
            Assert.Equal(1S, CType(maze.map, Short(,))(12, 12))
            ' A gate on the next level adds 110 to the 10 carried over.
            CType(maze.map, Short(,))(11, 12) = 25
            Answering(True, Sub() press(Keys.Left))
            Assert.Equal("120", Ctl(form, "lblScore").Text)
        End Using
    End Sub

    ' Load is not run: it starts Net.findServer. The test sets what Load sets (money, lives, pictures, Net).
    <Fact>
    Public Sub DecityBuysWhereTheMouseIsShootsMissilesAndTheQuestionPays()
        Using decity = Game("frmDecity")
            Dim form As Object = decity
            SetField(form, "sc", Enumerable.Repeat(Of Image)(New Bitmap(24, 6), 100).ToArray())
            SetField(form, "net", Activator.CreateInstance(Type.GetType("CyneTia.JC.Net, CyneTia", True)))
            form.money = 3000 : form.lives = 5 : form.shieldsLeft = 1
            Run(form, "btnSinglePlayer_Click", form, EventArgs.Empty)
            Dim area = Ctl(form, "gameArea")
            GetType(Control).GetMethod("OnMouseMove", Flags).Invoke(area, {New MouseEventArgs(MouseButtons.None, 0, 200, 150, 0)})
            Run(form, "PictureBox1_Click", form, EventArgs.Empty)
            GetType(Control).GetMethod("OnClick", Flags).Invoke(area, {EventArgs.Empty})
            Dim bought = CType(Field(form, "buildings"), Array).GetValue(2)
            Assert.Equal({1, 200}, {CInt(bought.buildingType), CInt(bought.X)})
            Assert.Equal(2000 + 800, CInt(form.getScore()))

            form.fireMissile()
            For i = 1 To 60 : Run(form, "paintMissiles") : Next
            Assert.Equal({1, 0, 9}, Ints(form.hits, form.misses, Field(form, "currentPrbAmmo")))
            SetField(form, "currentPrbAmmo", 0)
            form.fireMissile()
            For i = 1 To 160 : Run(form, "paintMissiles") : Next
            Assert.Equal({1, 4}, Ints(form.misses, form.lives))
            Run(form, "mainTimer_Tick", form, EventArgs.Empty)
            Assert.Same(Field(form, "backBuf"), CType(area, PictureBox).BackgroundImage)

            Answering(True, Sub() Run(form, "timer2_tick_", form, EventArgs.Empty))
            Assert.Equal({3000, 1}, Ints(form.money, form.level))
            Answering(False, Sub() Run(form, "timer2_tick_", form, EventArgs.Empty))
            Assert.Equal(1000, CInt(form.money))
            Assert.Equal(5000 + 1000 + 2 * 800, CInt(form.getScore()))
            ' Over the LAN a player joins at 0 and its score line updates its entry.
            Run(form, "dataProcessor", "switchModeBob")
            Run(form, "dataProcessor", "score;1200;player;Bob")
            Assert.Equal("Bob is commanding at a level of 1200" & vbCrLf, Ctl(form, "txtScore").Text)
            SetField(form, "net", Nothing)
        End Using
    End Sub

    <Fact>
    Public Sub TunnelCountsWallHitsAndARightAnswerNarrowsIt()
        Using form = Game("frmTunnel")
            form.Show()
            SetField(form, "shipX", -5)
            SetField(form, "tunnelLoop", 1001)
            Dim shown = Answering(True, Sub() Run(form, "Timer1_Tick", form, EventArgs.Empty))
            Assert.True(Field(form, "hitCount") >= 1)
            Assert.EndsWith("Shield Power: " & CStr(Field(form, "shieldPower")), shown.Last())
            Assert.Equal({78, 1}, Ints(Field(form, "tunnelSizeY"), Field(form, "totalGameDone")))
            Assert.Equal(1, CInt(Card(M.GetField("currentPos").GetValue(Nothing)).timesRight))
            ' Each frame frees the one it replaces.
            Dim frame As Image = Ctl(form, "gameArea").BackgroundImage
            Run(form, "startDrawing")
            Assert.Throws(Of ArgumentException)(Function() frame.Width)
        End Using
    End Sub

    ' Load stops at the background pictures, whose paths are hidden strings: the test gives it one and runs the rules.
    <Fact>
    Public Sub PingPongLevelsUpOnARightAnswerWhileLeading()
        Using form = Game("frmPingPong")
            SetField(form, "backgroundImages", New Image() {Nothing, New Bitmap(8, 8)})
            SetField(form, "levelCount", 2)
            SetField(form, "playerScore", 3)
            SetField(form, "lifecounter", 1000)
            Answering(True, Sub() Run(form, "timerhandling"))
            Assert.Equal({3, 3}, Ints(Field(form, "levelCount"), Math.Abs(Field(form, "deltaX"))))
            form.GetType().GetProperty("Timer1", Flags).GetValue(form).Enabled = False
            Dim scored As Integer = Field(form, "computerScore")
            SetField(form, "startY", form.ClientRectangle.Height)
            SetField(form, "deltaY", 3)
            Run(form, "paddleControl")
            Assert.Equal(scored + 1, CInt(Field(form, "computerScore")))
        End Using
    End Sub

    <Fact>
    Public Sub YourGameAsksEachIntervalAndClosesOnlyWithThePassword()
        Using form = Game("frmYourGame")
            form.Show()
            Dim study = CType(Ctl(form, "btnStudy"), Button)
            Ctl(form, "txtPassword").Text = "pw" : Ctl(form, "txtConfirm").Text = "pw"
            CType(Ctl(form, "cboTime"), ComboBox).SelectedIndex = 1
            Answering(True, Sub() study.PerformClick())
            Answering(True, Sub() Run(form, "tmrStudyPopup_Tick", form, EventArgs.Empty))
            Assert.Equal(0, CInt(Card(1).timesRight + Card(2).timesRight + Card(3).timesRight + Card(4).timesRight))
            Answering(True, Sub() Run(form, "tmrStudyPopup_Tick", form, EventArgs.Empty))
            Assert.Equal(1, CInt(Card(M.GetField("currentPos").GetValue(Nothing)).timesRight))
            Answering(True, Sub() form.Close())
            Assert.True(form.Visible)
            Ctl(form, "txtPassword").Text = "pw"
            form.Close()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    ' Load is not run: it reads its picture from Application.StartupPath, which is the test runner's folder here.
    <Fact>
    Public Sub MathChecksEachOperationAndMixedModeMixes()
        Using form = Game("frmMath")
            CType(Field(form, "pimgs"), Image())(1) = New Bitmap(8, 8)
            Dim start = Sub() Run(form, "GlassButton1_Click", form, EventArgs.Empty)
            Dim type = Sub(text As String) Array.ForEach((text & vbCr).ToCharArray(), Sub(ch) Run(form, "frmMath_KeyPress", form, New KeyPressEventArgs(ch)))
            For Each op In {"optAddition", "optSubtraction", "optMultiplication", "optDivsion"}
                CType(Ctl(form, op), WrappingRadioButton).Checked = True
                start()
                For Each ok In {True, False}
                    Dim a As Double = Field(form, "correct"), b As Double = Field(form, "incorrect")
                    Dim result As Double = If(op = "optAddition", a + b, If(op = "optSubtraction", a - b, If(op = "optMultiplication", a * b, a / b)))
                    Answering(True, Sub() type(CStr(If(ok, result, result + 1))))
                Next
            Next
            Assert.Equal({4, 4}, Ints(Field(form, "correctpgm"), Field(form, "incorrectpgm")))
            CType(Ctl(form, "rb7s"), WrappingRadioButton).Checked = True
            CType(Ctl(form, "optMultiplication"), WrappingRadioButton).Checked = True
            start()
            Assert.Equal(7, CInt(Field(form, "incorrect")))
            CType(Ctl(form, "optMixed"), WrappingRadioButton).Checked = True
            start()
            Dim ops As New HashSet(Of String)
            For i = 1 To 40
                Run(form, "new_question")
                ops.Add(CStr(Field(form, "operation")))
            Next
            Assert.Equal(4, ops.Count)
        End Using
    End Sub
End Class
