Imports System.Text
Public Class frmTrivia

    ''' <summary>
    ''' playerInfo is a Structure, so reading scores(i) gives a copy. Any change to name, score or
    ''' guid has to be written back into the list, as scores(e) = player and scores(x) = player do.
    ''' </summary>
    Structure playerInfo
        Public name As String
        Public score As Integer
        Public guid As String
    End Structure

    ''' <summary>
    ''' Has the same signature as addText, so BeginInvoke can call addText again on the form's UI
    ''' thread with the same string.
    ''' </summary>
    Private Delegate Sub addTextDelegate(ByVal data As String)

#Region "Network stuff"
    ''' <summary>
    ''' Created in frmTrivia_Load. Every connect, host, send and broadcast in this form goes through
    ''' this one instance, so it is Nothing before Load runs.
    ''' </summary>
    Dim Net As OBVATO.Net
#End Region

#Region "General Form Control Stuff"
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Hides both game panels first, then creates Net and wires its events. Only after that does it
    ''' start LAN discovery, so any server found already has SD attached to receive it.
    ''' </summary>
    Private Sub frmTrivia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        translateLanguage(Me, ToolTip1)

        pnlGame.Visible = False
        pnlCountDown.Visible = False

        ' With this check off, handlers raised outside the UI thread can set control text
        ' directly. addTextConsole relies on that, because unlike addText it never marshals.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        Net = New OBVATO.Net
        ' SD receives discovered-server strings, RD receives every incoming message, and
        ' ClientConnected text goes straight into the console.
        AddHandler Net.ServerFound, AddressOf SD
        AddHandler Net.DataArrival, AddressOf RD
        AddHandler Net.ClientConnected, AddressOf addTextConsole


        lblIP.Text = "External Host IP: " & GetIPAddress()

        ' Discovery runs only when the FindLanGames setting is on. Each server it reports arrives
        ' through SD and is added to lstServers.
        If My.Settings.FindLanGames Then Net.findServer(lstServers, "CyneTia")
    End Sub

    ''' <summary>
    ''' Walks the host's address list in order and returns the first IPv4 address. For a list
    ''' holding an IPv6 address followed by an IPv4 one, the IPv4 one is returned. With no IPv4
    ''' address the result is String.Empty.
    ''' </summary>
    Public Function GetIPAddress() As String
        Dim localHost As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)

        For i As Integer = 0 To localHost.AddressList.GetUpperBound(0)
            If localHost.AddressList(i).AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                Return localHost.AddressList.GetValue(i).ToString()
            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Closes the connection only when one is open, so closing the form with no game never calls
    ''' close on an idle Net.
    ''' </summary>
    Private Sub frmTrivia_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Net.connected = True Then
            Net.close()
        End If
    End Sub

    Private Sub frmTrivia_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        ' The gradient runs from light grey at the bottom edge to white at the top. The brush is
        ' disposed straight after filling the client area.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))

        e.Graphics.FillRectangle(brush, New Rectangle(Point.Empty, Size))
        brush.Dispose()
    End Sub
#End Region

#Region "addTextConsole to write to the info console"
    ''' <summary>
    ''' Appends one line to the console. It is called from Net's ClientConnected event without
    ''' marshalling, relying on the cross-thread check being off.
    ''' </summary>
    Private Sub addTextConsole(ByVal data As String)
        txtConsole.Text = txtConsole.Text & data & vbCrLf
    End Sub

    ''' <summary>
    ''' Every message has the form command*payload. For "newplayer*Ann;x1", control becomes
    ''' "newplayer*" and data becomes "Ann;x1". If there is no '*', IndexOf gives -1, so control is
    ''' empty, the whole string stays as data, and no case matches.
    ''' </summary>
    Private Sub addText(ByVal data As String)

        ' BeginInvoke queues the call on the UI thread and returns at once, so the work below runs
        ' later on that thread.
        If Me.InvokeRequired Then
            Dim d As New addTextDelegate(AddressOf addText)
            Me.BeginInvoke(d, New Object() {data})
        Else

            Dim control As String = data.Substring(0, data.IndexOf("*") + 1)
            data = data.Substring(control.Length)

            ' Strips the fixed marker text and the '*' before lowercasing, so the command match
            ' ignores case and that marker.
            control = control.Replace("G4r7", String.Empty).Replace("*", String.Empty)

            Select Case control.ToLower
                Case "newplayer"
                    ' The payload is name;guid. The new player starts at score 0, and updateScores
                    ' re-ranks the list and sends it out again.
                    Dim newPlayer As String() = data.Split(";"c)

                    Dim player As New playerInfo()

                    player.name = newPlayer(0)
                    player.score = 0
                    player.guid = newPlayer(1)

                    scores.Add(player)

                    updateScores()
                Case "leavinguser"

                    ' The found flag is needed because a loop that finishes without Exit For
                    ' leaves i equal to scores.Count. Calling RemoveAt with that index would be
                    ' out of range.
                    Dim found As Boolean = False

                    Dim i As Integer
                    For i = 0 To scores.Count - 1
                        Dim player As playerInfo = CType(scores(i), playerInfo)

                        If player.guid = data Then
                            found = True
                            Exit For
                        End If
                    Next

                    If found = True Then
                        scores.RemoveAt(i)
                    End If

                ' Appends the line locally, then broadcasts the whole console as transferConsole.
                ' Receivers replace their console with it rather than append.
                Case "servertransfer", "alert"
                    txtConsole.Text = txtConsole.Text & data & vbCrLf

                    Net.ServerBroadcast("transferConsole*" & txtConsole.Text)

                ' Replaces the console with the received text, keeping every window's console
                ' identical to the sender's.
                Case "allconsole", "transferconsole"
                    txtConsole.Text = String.Empty
                    txtConsole.Text = data
                Case "countdown"
                    ' In score-screen mode (ignoreSignals) countdown, question, last-answer and
                    ' host-only messages are skipped here.
                    If ignoreSignals = True Then
                        Return
                    End If

                    lblCount.Text = data

                    pnlCountDown.Visible = True
                    pnlCountDown.BringToFront()

                    ' Lets the label repaint straight away, so each countdown number shows even
                    ' while other messages are queued.
                    Application.DoEvents()
                Case "startquestion"
                    If ignoreSignals = True Then
                        Return
                    End If

                    txtQuestion.Text = data

                    pnlGame.Visible = True
                    pnlGame.BringToFront()
                    pnlCountDown.Visible = False
                    pnlCountDown.SendToBack()

                    ' Clears the previous answer and focuses the box, so typing and Enter go
                    ' straight to txtAnswer_KeyPress.
                    txtAnswer.Clear()
                    txtAnswer.Focus()
                Case "pingscores"
                    ' The payload is name;score entries joined by '*'. "Ann;3*Bob;1" lists "Ann:
                    ' 3" and "Bob: 1". In score-screen mode the list goes to lstBigScore instead
                    ' of lstScores.
                    If ignoreSignals = False Then
                        Dim players As String() = data.Split("*"c)

                        lstScores.Items.Clear()
                        For Each player As String In players
                            Dim playerData As String() = player.Split(";"c)

                            lstScores.Items.Add(playerData(0) & ": " & playerData(1))
                        Next
                    Else
                        Dim players As String() = data.Split("*"c)

                        lstBigScore.Items.Clear()
                        For Each player As String In players
                            Dim playerData As String() = player.Split(";"c)

                            lstBigScore.Items.Add(playerData(0) & ": " & playerData(1))
                        Next
                    End If
                Case "clientanswer"
                    ' The payload is guid;name;answer, as built by txtAnswer_KeyPress. The answer
                    ' is lowercased and trimmed before isCorrect compares it with the current
                    ' question.
                    Dim answerData As String() = data.Split(";"c)

                    Dim answer As String = answerData(2).ToLower.Trim

                    If isCorrect(answer, list(currentQuestionID), accentNotRequired) Then
                        ' Only the first correct answer while questionOpen is true scores. It
                        ' closes the question at once, so later correct answers get the "already
                        ' been given" alert.
                        If questionOpen = True Then
                            questionOpen = False
                            Net.sendText("alert*" & answerData(1) & " got the question right last time!")

                            Dim foundPlayer As Boolean = False
                            ' After Exit For, e still holds the index of the player whose guid
                            ' matched. That index is used below to update the score.
                            Dim e As Integer
                            For e = 0 To scores.Count - 1
                                Dim player As playerInfo = CType(scores(e), playerInfo)

                                If player.guid = answerData(0) Then
                                    foundPlayer = True
                                    Exit For
                                End If
                            Next

                            If foundPlayer = True Then
                                Dim player As playerInfo = CType(scores(e), playerInfo)

                                ' Because player is a copy, the incremented score has to be stored
                                ' back into scores(e) before updateScores re-ranks.
                                player.score = player.score + 1
                                scores(e) = player

                                updateScores()
                            End If

                            ' A correct answer moves the game straight on. sendQuestion checks the
                            ' question limit and restarts the countdown.
                            sendQuestion()
                        Else
                            Net.sendText("alert*" & answerData(1) & " got the answer right, but the answer has already been given.")
                        End If
                    Else
                        Net.sendText("alert*" & answerData(1) & " got the answer wrong.")
                    End If

                Case "answerpart", "startgame"
                    If ignoreSignals = True Then
                        Return
                    End If

                    ' The payload is question;answer. sendQuestion sends it as startgame, so
                    ' players see the previous question and its answer.
                    Dim previous As String() = data.Split(";"c)

                    lblLastQuestion.Text = previous(0)
                    lblLastAnswer.Text = previous(1)
                Case "endgame"
                    ' The payload is the "name: score" string built by showEndScores.
                    txtQuestion.Text = "Game over! Winner: " & data
                Case "nopingmsg"
                    If ignoreSignals = True Then
                        Return
                    End If

                    ' Shows the payload in a message box on this machine, unless it is in
                    ' score-screen mode.
                    MsgBox("Somebody tried to send a message to just the host: " & data, MsgBoxStyle.OkOnly, String.Empty)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds a ranking by selection. On each pass it takes the highest score and then removes it
    ''' from scores. The strict &lt; keeps the earliest among ties. Ann 1, Bob 3, Cy 3 ranks as Bob,
    ''' Cy, Ann.
    ''' </summary>
    Private Sub updateScores()
        Dim ranked As New List(Of playerInfo)

        While scores.Count <> 0
            Dim high As playerInfo = scores(0)

            For i As Integer = 0 To scores.Count - 1
                If high.score < scores(i).score Then
                    high = scores(i)
                End If
            Next

            ranked.Add(high)
            ' Remove finds the first element equal field by field to high. Since high was taken
            ' from the list, a matching element is always found and the loop ends.
            scores.Remove(high)
        End While

        scores.Clear()
        scores.AddRange(ranked)

        Dim toSend As String = String.Empty

        ' With no players the array is empty (upper bound -1), and the joined payload is an empty
        ' string.
        Dim sending(scores.Count - 1) As String
        For i As Integer = 0 To scores.Count - 1
            sending(i) = scores(i).name & ";" & scores(i).score
        Next

        toSend = String.Join("*", sending)

        ' The pingscores message goes through both sendText and ServerBroadcast, so it goes out by
        ' both routes.
        Net.sendText("pingscores*" & toSend)
        Net.ServerBroadcast("pingscores*" & toSend)
    End Sub

    Private Sub btnHost_Click(sender As Object, e As EventArgs) Handles btnHost.Click
        ' With no questions loaded, the user can load the study file and retry. If the load still
        ' leaves questionCount below 1, the retry asks again.
        If questionCount < 1 Then
            Dim response As MsgBoxResult = MsgBox("The game has not been loaded. If there is a game loaded into the Study side you can choose to load it automatically. If not you will be send to the study module. You can return to this game by selecting 'Play trivia' from the 'Trivia' tab. Would you like to load the currently loaded trivia game? (You will be able to view all content in View All before the game starts)", _
                                                  MsgBoxStyle.YesNo, "Load File?")

            If response = MsgBoxResult.Yes Then

                OBVATO.[Global].StudyForm.loadStudyFile(String.Empty)

                btnHost_Click(sender, e)
            Else
                frmViewAll.Show()
            End If
        Else
            ' The game name doubles as the host's player name in the newplayer message below.
            username = InputBox("What is the name of this game?", "Name this game")

            If username = String.Empty Then
                MsgBox("It must contain some characters" & vbCrLf & "How about CyneTia Trivia?", MsgBoxStyle.OkOnly, "Name this game")
            Else
                myGuid = System.Guid.NewGuid.ToString

                btnStart.Visible = True
                lblMaxQ.Visible = True
                txtMaxQuestions.Visible = True
                lblCover.Visible = False

                pnlGame.Visible = True
                pnlGame.BringToFront()

                ' Enlarges the form to 900 by 600 when the game panel is shown.
                Me.Size = New Size(900, 600)

                txtChat.Focus()

                Net.hostServer(username, "CyneTia")

                ' The host joins its own scores by feeding a newplayer message straight into RD,
                ' with no network round trip.
                RD("newplayer*" & username & ";" & myGuid)
            End If
        End If
    End Sub

    Private Sub btnJoinByIP_Click(sender As Object, e As EventArgs) Handles btnJoinByIP.Click
        ' Whatever is typed is passed to connectToServer with port 1244. Any exception during
        ' connect or setup shows the connection-error box.
        Dim serverIP As String = InputBox("What is the IP Address of the server?", MsgBoxStyle.Question, "127.0.0.1")

        Try
            connectToServer(serverIP, 1244)

            If Net.connected = True Then
                ' Keeps asking until the trimmed name is non-empty. A name left from an earlier
                ' join skips the prompt.
                While (Len(username) = 0)
                    username = Trim(InputBox("What is your name?"))
                End While

                ' The connection is checked again after the prompt, so nothing is sent if it
                ' dropped while the name box was open.
                If Net.connected = True Then
                    myGuid = System.Guid.NewGuid.ToString

                    ' newplayer registers this player, with a fresh guid, in the host's scores.
                    ' The alert announces the join in every console.
                    Net.sendText("newplayer*" & username & ";" & myGuid)
                    Net.sendText("alert*" & username & " joined the game at " & Now & ".")

                    pnlGame.Visible = True
                    pnlGame.BringToFront()

                    Me.Size = New Size(900, 600)

                    txtChat.Focus()
                End If
            Else
                MsgBox("Error connecting to " & serverIP & ".", MsgBoxStyle.OkOnly, String.Empty)
            End If
        Catch ex As Exception
            MsgBox("Error connecting to " & serverIP & ". The server is offline or the information you gave is incorrect. Check your internet connection - make sure you can view the webpage: http://ipcheck.example/iip.php Ensure your firewall is not blocking CyneTia or .NET (for external host). Also possible you are trying to connect to a client who has not port forwarded their router.", MsgBoxStyle.OkOnly, "Connection Error")
        End Try
    End Sub

    Private Sub btnJoinName_Click(sender As Object, e As EventArgs) Handles btnJoinName.Click
        If (lstServers.SelectedIndex > -1) Then
            Dim serverIP As String = lstServers.SelectedItem.ToString

            serverIP = serverIP.Substring(serverIP.IndexOf("(") + 1)
            serverIP = serverIP.Substring(0, serverIP.Length - 1)

            ' Here connectToServer is outside the Try, unlike in btnJoinByIP_Click.
            connectToServer(serverIP, 1244)
            Try
                If Net.connected = True Then
                    While (Len(username) = 0)
                        username = Trim(InputBox("What is your name?"))
                    End While

                    If Net.connected = True Then
                        myGuid = System.Guid.NewGuid.ToString

                        Net.sendText("newplayer*" & username & ";" & myGuid)
                        Net.sendText("alert*" & username & " joined the game at " & Now & ".")

                        pnlGame.Visible = True
                        pnlGame.BringToFront()

                        Me.Size = New Size(900, 600)

                        txtChat.Focus()
                    End If

                Else
                    MsgBox("Error connecting to " & serverIP & ".", MsgBoxStyle.OkOnly, String.Empty)
                End If
            Catch ex As Exception
                MsgBox("Error connecting to " & serverIP & ". The server is offline or the information you gave is incorrect. Check your internet connection - make sure you can view the webpage: http://ipcheck.example/iip.php Ensure your firewall is not blocking CyneTia or .NET (for external host). Also possible you are trying to connect to a client who has not port forwarded their router.", MsgBoxStyle.OkOnly, "Connection Error")
            End Try
        End If
    End Sub
#End Region


#Region "Network Events - SD (server detected) RD (read data)"

    '--------------------------
    '------Server detected-----
    '--------------------------
    Private Sub SD(ByVal data As String)
        ' The data is ip;name and is shown as "name (ip)", the format btnJoinName_Click and
        ' btnScoreScreen_Click_1 parse back. A malformed string shows its exception text instead.
        Try
            Dim serverParts As String() = data.Split(";"c)
            lstServers.Items.Add(serverParts(1) & " (" & serverParts(0) & ")")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, String.Empty)
        End Try
    End Sub

    '--------------------------
    '------Connect to server---
    '--------------------------
    Private Sub connectToServer(ByVal serverIP As String, ByVal port As Integer)
        ' Closes any open connection first, so one Net instance never holds two connections.
        If Net.connected = True Then
            Net.close()
        End If

        Net.connect(serverIP, port)

        If Net.connected = True Then
            ' Handshake: send askname*, read one reply, and only if it contains mysaynameis; (in
            ' any case) send the server IP back and start the stream watcher.
            Dim sent() As Byte = Encoding.ASCII.GetBytes("askname*")

            Net.sendData(sent, Net.stream)

            Dim response() As Byte = Net.receiveData(Net.stream)

            If (Encoding.ASCII.GetString(response).ToLower.Contains("mysaynameis;")) Then
                Dim parts As String() = Encoding.ASCII.GetString(response).Split(";"c)

                sent = Encoding.ASCII.GetBytes(serverIP)

                Net.sendData(sent, Net.stream)

                ' If the reply lacked the marker, the watcher is not started. The connection stays
                ' open, but incoming data does not reach RD here.
                Net.startStreamWatcher()
            End If
        End If
    End Sub


    '------------------------------
    '------Data arrived------------
    '------------------------------
    Private Sub RD(ByVal data As String)

        ' Empty messages are dropped. Everything else goes to addText, which handles the thread
        ' switch.
        If (data = String.Empty) Then
            Return
        End If
        addText(data)
    End Sub

#End Region

#Region "The Game"

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        ' Scores are reset in place, with each copy written back, so players stay registered for
        ' the new game.
        For x As Integer = 0 To scores.Count - 1
            Dim player As playerInfo = CType(scores(x), playerInfo)

            player.score = 0

            scores(x) = player
        Next

        ' Reset before updateScores and sendQuestion, so the first question is counted as number
        ' 1.
        questionCounts = 0

        updateScores()

        sendQuestion()
    End Sub

    ''' <summary>
    ''' Counts down from 5 in tmrCountdown_Tick. Once it drops below 0 a question is sent.
    ''' </summary>
    Dim time_left As Integer
    ''' <summary>
    ''' Starts empty so the join loops prompt for a name. It is reused as the game name when
    ''' hosting.
    ''' </summary>
    Dim username As String = String.Empty
    ''' <summary>
    ''' Identifies this player in newplayer and clientanswer messages. The host matches scores by
    ''' it, not by name.
    ''' </summary>
    Dim myGuid As String
    ''' <summary>
    ''' The list of players and scores kept by this window. updateScores keeps it in descending
    ''' score order after each change it makes.
    ''' </summary>
    Dim scores As New List(Of playerInfo)
    ''' <summary>
    ''' 0 means no question has been asked yet. tmrCountdown_Tick sets it to a value from 1 to
    ''' questionCount.
    ''' </summary>
    Dim currentQuestionID As Integer = 0

    Private Sub sendQuestion()
        Dim maxQuestions As Integer
        ' With a limit of 3, calls raise questionCounts to 1, 2 and 3, and the fourth call ends
        ' the game. A limit of 0 or less disables the limit without counting. Non-numeric text
        ' counts but never ends.
        If Integer.TryParse(txtMaxQuestions.Text, maxQuestions) Then
            If maxQuestions > 0 Then
                If questionCounts >= maxQuestions Then
                    showEndScores()

                    Return
                Else
                    questionCounts += 1
                    Me.Text = "Play Trivia - Question " & questionCounts & " of " & maxQuestions
                End If
            Else
                Me.Text = "Play!"
            End If
        Else
            questionCounts += 1
            Me.Text = "Play!"
        End If

        time_left = 5

        ' From the second question on, startgame carries the previous question and answer so
        ' players can fill their last-question labels.
        If currentQuestionID > 0 Then
            Net.sendText("startgame*" & convertToQuestion(dirtyString(list(currentQuestionID).questionText, False)) & ";" & list(currentQuestionID).answer)
            Net.ServerBroadcast("startgame*" & convertToQuestion(dirtyString(list(currentQuestionID).questionText, False)) & ";" & list(currentQuestionID).answer)
        End If

        ' Turning the timer off and on again restarts its interval, so the countdown always starts
        ' a full tick from now.
        tmrCountdown.Enabled = False
        tmrCountdown.Enabled = True
    End Sub

    Private Sub showEndScores()
        ' scores(0) is the leader because updateScores keeps the list in descending order. The
        ' winner string is "name: score".
        Dim winnerName As String = scores(0).name & ": " & scores(0).score

        Net.ServerBroadcast("endgame*" & winnerName)
        Net.sendText("endgame*" & winnerName)
    End Sub

    Private Sub tmrCountdown_Tick(sender As Object, e As EventArgs) Handles tmrCountdown.Tick

        ' Sends countdown 5, 4, 3, 2, 1, 0 on six ticks. The seventh tick sends the question and
        ' stops the timer.
        If time_left >= 0 Then

            If Net.connected = True Then
                Net.sendText("countdown*" & time_left)
                Net.ServerBroadcast("countdown*" & time_left)
            End If

            time_left -= 1
        Else
            ' The question is opened before it is sent, so a fast correct answer can be scored as
            ' soon as it arrives.
            questionOpen = True
            time_left = 5

            findNextQuestionToStudy()

            If questionCount > 0 Then

                ' Random.Next excludes its upper bound, so the ID ranges from 1 to questionCount
                ' inclusive.
                currentQuestionID = rand.Next(1, CInt(questionCount) + 1)

                Dim question As String = convertToQuestion(dirtyString(list(currentQuestionID).questionText, False))

                Net.sendText("startquestion*" & question)
                Net.ServerBroadcast("startquestion*" & question)

            End If

            tmrCountdown.Enabled = False
        End If
    End Sub

    Dim questionOpen As Boolean = False

    Private Sub txtAnswer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAnswer.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If Net.connected = True Then
                ' Enter sends clientanswer with guid;name;text, the layout the clientanswer case
                ' splits on. The box is cleared only when a connection is open.
                Net.sendText("clientanswer*" & myGuid & ";" & username & ";" & txtAnswer.Text)

                txtAnswer.Text = String.Empty
            End If
        End If
    End Sub

#End Region

#Region "Fullscreen"
    ''' <summary>
    ''' True in score-screen mode. addText then skips countdown, question, last-answer and host-only
    ''' messages, and sends scores to lstBigScore.
    ''' </summary>
    Dim ignoreSignals As Boolean = False

    Private Sub btnScoreScreen_Click_1(sender As Object, e As EventArgs) Handles btnScoreScreen.Click
        ' With no server selected, the user may host a score screen. Answering No drops to the
        ' final Else, which asks for a server.
        If lstServers.SelectedIndex = -1 Then
            Dim response As MsgBoxResult = MsgBox("The game has not been loaded. If there is a game loaded into the Study side you can choose to load it automatically. If not you will be send to the study module. You can return to this game by selecting 'Play trivia' from the 'Trivia' tab. Would you like to load the currently loaded trivia game?", _
                                                  MsgBoxStyle.YesNo, "Load File?")

            If response = MsgBoxResult.Yes Then
                If questionCount < 1 Then
                    response = MsgBox("The game has not been loaded. If there is a game loaded into the Study side you can choose to load it automatically. If not you will be send to the study module. You can return to this game by selecting 'Play trivia' from the 'Trivia' tab. Would you like to load the currently loaded trivia game? (You will be able to view all content in View All before the game starts)", _
                                                  MsgBoxStyle.YesNo, "Load File?")

                    If response = MsgBoxResult.Yes Then

                        OBVATO.[Global].StudyForm.loadStudyFile(String.Empty)

                        ' Loads the study file and retries. Like btnHost_Click, it keeps offering
                        ' as long as no questions are loaded.
                        btnScoreScreen_Click_1(sender, e)
                    Else
                        frmViewAll.Show()
                    End If
                Else
                    username = InputBox("What is the name of this game?", "Name this game", "Score Screen")

                    If username = String.Empty Then
                        MsgBox("It must contain some characters" & vbCrLf & "How about CyneTia Trivia?", MsgBoxStyle.OkOnly, "Name this game")
                    Else
                        myGuid = System.Guid.NewGuid.ToString

                        btnStart.Visible = True
                        lblMaxQ.Visible = True
                        txtMaxQuestions.Visible = True
                        lblCover.Visible = False

                        ' Set before the host registers itself, so the hosting window acts as a
                        ' score display, not a question screen.
                        ignoreSignals = True
                        pnlScore.Visible = True
                        pnlScore.BringToFront()
                        lstScores.Visible = False

                        Me.Size = New Size(900, 600)

                        ' The new anchors keep these controls at the edges once the form fills the
                        ' screen below.
                        GroupBox1.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Bottom
                        lblCover.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                        lblMaxQ.Anchor = lblCover.Anchor
                        txtMaxQuestions.Anchor = lblCover.Anchor
                        btnStart.Anchor = lblCover.Anchor


                        ' Moves the form to the top-left corner of the screen, sizes it to that
                        ' screen's bounds, then maximizes it.
                        Me.Location = New Point(0, 0)
                        Me.Size = Screen.FromControl(Me).Bounds.Size
                        Me.WindowState = FormWindowState.Maximized

                        ' Adds the score screen to its own scores through RD, as btnHost_Click
                        ' does for a normal host.
                        RD("newplayer*" & username & ";" & myGuid)

                        txtChat.Focus()

                        Net.hostServer(username, "CyneTia")
                    End If
                End If
                ' Stops here so the join branch below never runs after a hosting attempt.
                Return
            End If
        End If

        If (lstServers.SelectedIndex > -1) Then
            Dim serverIP As String = lstServers.SelectedItem.ToString

            ' Same "name (ip)" parsing as btnJoinName_Click.
            serverIP = serverIP.Substring(serverIP.IndexOf("(") + 1)
            serverIP = serverIP.Substring(0, serverIP.Length - 1)

            connectToServer(serverIP, 1244)
            Try
                If Net.connected = True Then
                    ' A joining score screen asks for a display name. It enters full-screen mode
                    ' without sending newplayer to the server.
                    username = InputBox("What is the name of this game?", "Name this game", "Score Screen")

                    If username = String.Empty Then
                        MsgBox("It must contain some characters" & vbCrLf & "How about CyneTia Trivia?", MsgBoxStyle.OkOnly, "Name this game")
                    Else
                        If Net.connected = True Then

                            ignoreSignals = True
                            pnlScore.Visible = True
                            pnlScore.BringToFront()
                            lstScores.Visible = False

                            Me.Size = New Size(900, 600)

                            GroupBox1.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Bottom
                            lblCover.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                            lblMaxQ.Anchor = lblCover.Anchor
                            txtMaxQuestions.Anchor = lblCover.Anchor
                            btnStart.Anchor = lblCover.Anchor

                            Me.Location = New Point(0, 0)
                            Me.Size = Screen.FromControl(Me).Bounds.Size
                            Me.WindowState = FormWindowState.Maximized

                            ' This RD call only adds the entry to this window's own scores.
                            RD("newplayer*" & username & ";" & myGuid)

                            txtChat.Focus()
                        End If
                    End If

                Else
                    MsgBox("Error connecting to " & serverIP & ".", MsgBoxStyle.OkOnly, String.Empty)
                End If
            Catch ex As Exception
                MsgBox("Error connecting to " & serverIP & ". The server is offline or the information you gave is incorrect. Check your internet connection - make sure you can view the webpage: http://ipcheck.example/iip.php Ensure your firewall is not blocking CyneTia or .NET (for external host). Also possible you are trying to connect to a client who has not port forwarded their router.", MsgBoxStyle.OkOnly, "Connection Error")
            End Try
        Else
            MsgBox("Please select a server.", MsgBoxStyle.OkOnly, String.Empty)
        End If
    End Sub

#End Region

#Region "Chat"
    Private Sub txtChat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtChat.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If Net.connected = True Then
                ' Chat is sent as an alert, so it reaches the console through the same path as
                ' system notices, prefixed with the sender's name.
                Net.sendText("alert*" & username & ": " & txtChat.Text)
                txtChat.Text = String.Empty
            End If
        End If
    End Sub

    Private Sub txtConsole_TextChanged(sender As Object, e As EventArgs) Handles txtConsole.TextChanged
        ' Moves the caret to the end and scrolls to it, so the newest console line stays visible
        ' after each append or replacement.
        txtConsole.SelectionStart = txtConsole.Text.Length
        txtConsole.ScrollToCaret()
    End Sub
#End Region
    ''' <summary>
    ''' The number of questions sent this game. btnStart_Click resets it, and sendQuestion compares
    ''' it with the limit.
    ''' </summary>
    Dim questionCounts As Integer = 0

End Class
