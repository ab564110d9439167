' Runs a moon-base defence game on one Windows form, played alone or over a LAN with chat and a
' shared score list. A game-loop timer drives each frame. It may launch a falling missile, checks
' missiles against buildings and runs building production once every thirty ticks. It then redraws
' everything into a back buffer that becomes the game area's background. The cursor moves a jet
' stream that shoots missiles down, and clicks place buildings bought with money. A second timer
' pauses play through the gameOver flag to ask a question that rewards or fines the player, while
' received text goes through dataarival_ into dataProcessor, which tells chat, score, player and
' attack messages apart by their prefixes.
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Text
Imports System.Net
Friend Class frmDecity
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' gameState picks the window size in initGameForm and is reused when startGame rebuilds the
    ''' round.
    ''' </summary>
    Private Enum gameStates
        singleGame = 0
        multiHosted = 1
        multiJoined = 2
    End Enum
    ''' <summary>
    ''' Both arrays hold 101 slots, indices 0 to 100; a slot counts as live while its status is
    ''' nonzero, and slots are reused rather than removed.
    ''' </summary>
    Dim missiles(100) As missileClass
    Dim buildings(100) As buildingClass
    ''' <summary>
    ''' buildingCount is the next building slot to fill; missileCount is the next missile slot and
    ''' wraps to 0 after 100.
    ''' </summary>
    Dim buildingCount As Integer
    Dim missileCount As Integer
    ''' <summary>
    ''' Tick counter that runs 1 to 30 and then back to 0; mainTimer_Tick schedules periodic work on
    ''' particular values.
    ''' </summary>
    Dim count As Integer
    Public misses As Integer
    Public hits As Integer
    Public level As Integer
    Public lives As Integer
    Public shieldsLeft As Integer
    Public money As Integer
    ''' <summary>
    ''' mode 0 means a click on the game area arms the next building type; 1 to 3 means the next
    ''' click places that type.
    ''' </summary>
    Public mode As Integer
    ''' <summary>
    ''' Counts colour steps of the missile button; once it reaches 2, the count-20 branch enables
    ''' the button on each visit.
    ''' </summary>
    Dim frameDelay As Integer
    Dim boostFunds As Integer
    ''' <summary>
    ''' Image slots filled in frmDecity_Load; index 46 plus a building type picks that type's frame,
    ''' and slots 5 and 6 are widened by scaleStreamImages.
    ''' </summary>
    Dim sc(99) As Image
    ''' <summary>
    ''' Last cursor position over the game area; its Y places the jet stream and its X places the
    ''' next building.
    ''' </summary>
    Dim jetStream_ As Point
    ''' <summary>
    ''' Rounds left, refilled to at most 10 by buildingProduction and spent one per missile shot
    ''' down.
    ''' </summary>
    Dim currentPrbAmmo As Integer
    ''' <summary>
    ''' When set, the next game-loop tick turns the loop timer off.
    ''' </summary>
    Dim reset As Boolean
    Private star As New List(Of graphicStar)
    ''' <summary>
    ''' Frame bitmap sized to the game area; every painter draws into it and it is shown as the game
    ''' area's background image.
    ''' </summary>
    Dim backBuf As Bitmap
    Dim sound As System.Media.SoundPlayer
    ''' <summary>
    ''' While true, the game loop skips all frame work; the question timer, the Pause key, lblScore
    ''' and losing the last life set or toggle it.
    ''' </summary>
    Dim gameOver As Boolean
    Dim screenSize As Size
    Dim playerName As String
    ''' <summary>
    ''' One entry per switchMode message received, kept in arrival order.
    ''' </summary>
    Private scoreList As New List(Of Scores)
    Dim gameState As gameStates
    ''' <summary>
    ''' Ammo count last drawn on the scoreboard, so paintScoreboard redraws only after it changes.
    ''' </summary>
    Dim lastKnownAmmo As Integer
    Dim loaded As Boolean
    Public net As CyneTia.JC.Net

    ''' <summary>
    ''' Short-lived sprite: sz holds width and height in its X and Y, and expireFrame counts the
    ''' frames it is still drawn.
    ''' </summary>
    Private Structure graphicStar
        Dim s As Image
        Dim location As Point
        Dim sz As Point
        Dim expireFrame As Integer
    End Structure

    Private Structure Scores
        Dim strPlayer As String
        Dim intScore As Integer
    End Structure
    ''' <summary>
    ''' Lets sortScore run itself again on the form's thread.
    ''' </summary>
    Public Delegate Sub ScoreDelegate()

    ''' <summary>
    ''' Sets up a round: hides the menu, sizes and centres the window for the mode, fills every
    ''' missile and building slot with a fresh object, widens the stream images, places the two
    ''' starting buildings and starts both timers. frmDecity_Load must have loaded the images first,
    ''' since scaleStreamImages reads sc(5) and sc(6).
    ''' </summary>
    Private Sub initGameForm(ByRef state As gameStates)
        pnlMainMenu.Visible = False
        pnlMainMenu.Enabled = False
        gameState = state
        backBuf = New Bitmap(gameArea.Width, gameArea.Height)
        Dim i As Short
        If state = gameStates.multiHosted Then
            Me.Size = New System.Drawing.Size(928, 785)
        End If
        If state = gameStates.multiJoined Then
            Me.Size = New System.Drawing.Size(928, 785)
        End If
        If state = gameStates.singleGame Then
            Me.Size = New System.Drawing.Size(795, 590)
        End If
        ' The menu buttons stay visible only for a hosted game.
        If state <> gameStates.multiHosted Then
            btnMultiPlayerJoin.Visible = False
            btnMultiplayerHost.Visible = False
            btnSinglePlayer.Visible = False
        End If
        ' Centring example: a 795-wide window on a 1920-wide screen gets Left = (1920 - 795) \ 2 =
        ' 562.
        If WindowState <> FormWindowState.Minimized Then
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) \ 2
            Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) \ 2
        End If
        With Me
            .screenSize = CType(New Point(gameArea.Width, gameArea.Height), Size)
            For i = 0 To 100
                missiles(i) = New missileClass()
            Next
            For i = 0 To 100
                buildings(i) = New buildingClass()
            Next
            currentPrbAmmo = 10
            scaleStreamImages()
            ' Slot 1 is the airstrip, type 48, placed 12 pixels left of the cursor so its 24-pixel
            ' image is centred there; slot 0 is a type 2 building, which reloads ammo.
            buildings(1).buildingType = 48
            buildings(1).status = 2
            buildings(1).X = CShort(jetStream_.X - 12)
            buildings(1).Y = CShort(screenSize.Height - 24)
            buildings(0).buildingType = 2
            buildings(0).status = 1
            buildings(0).X = 300
            buildings(0).Y = CShort(screenSize.Height - 24)
            ' When buildingCount starts at 0, the next building placed takes slot 2, after these
            ' two.
            buildingCount += 2
            tmrGameLoop.Enabled = True
            gameOver = False
            Timer2.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Redraws the jet and bullet images into bitmaps as wide as the game area, stretched to leave
    ''' 12 pixels blank at each side; SourceCopy writes the source pixels, alpha included, without
    ''' blending. For example, a 760-wide area gets the image drawn 736 wide from x 12.
    ''' </summary>
    Private Sub scaleStreamImages()
        Dim bmp As New Bitmap(screenSize.Width, sc(5).Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.CompositingMode = CompositingMode.SourceCopy
        g.PixelOffsetMode = PixelOffsetMode.Half
        g.DrawImage(sc(5), 12, 0, bmp.Width - 24, bmp.Height)
        sc(5) = bmp
        bmp = New Bitmap(screenSize.Width, sc(6).Height)
        g = Graphics.FromImage(bmp)
        g.CompositingMode = CompositingMode.SourceCopy
        g.PixelOffsetMode = PixelOffsetMode.Half
        g.DrawImage(sc(6), 12, 0, bmp.Width - 24, bmp.Height)
        sc(6) = bmp
    End Sub

    ''' <summary>
    ''' Buying an attack costs 4000 and only works while connected; a receiving game running this
    ''' form launches nine missiles when it sees setItemCount and its own button shows OLE 255.
    ''' Setting OLE 65280 here starts the colour cycle that mainTimer_Tick advances.
    ''' </summary>
    Private Sub btnFireMissile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFireMissile.Click
        If money >= 4000 AndAlso net.connected Then
            net.sendText("setItemCount=0;dcommand")

            btnFireMissile.Enabled = False
            money -= 4000
            btnFireMissile.BackColor = ColorTranslator.FromOle(65280)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click

        Help.ShowHelp(Me, Application.StartupPath & "\decity\Moon_Base_Help.chm", HelpNavigator.Topic, "Moon_Base_Help.chm")

    End Sub

    Private Sub btnMultiplayerHost_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMultiplayerHost.Click
        ' An empty name, including a cancelled box, hosts nothing.
        playerName = InputBox("Enter Player Name ", "Host Game", String.Empty)
        If playerName = String.Empty Then
            MsgBox("No Game Hosted", MsgBoxStyle.OkOnly, "Moon Base Alpha")
        Else
            net.hostServer(playerName, "decity")
            AddHandler net.ClientConnected, AddressOf clientconnected_
            initGameForm(gameStates.multiHosted)
            ' Passing the host's own switchMode text through the receive path adds the host to
            ' scoreList like any joining player.
            dataarival_("switchMode" & playerName)
        End If
    End Sub

    Private Sub clientconnected_(ByVal no As String)
        'new client is connected and we are the server
    End Sub

    Private Sub btnSinglePlayer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSinglePlayer.Click
        Try
            initGameForm(gameStates.singleGame)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, String.Empty)
        End Try
    End Sub
    Sub disp()

    End Sub
    Public Function getMoney() As Integer
        Return money

    End Function
    ''' <summary>
    ''' Score = level × 5000 + money + shields × 800; level 2, money 3000 and one shield give 10000
    ''' + 3000 + 800 = 13800. Money can go negative, which lowers the score.
    ''' </summary>
    Public Function getScore() As Integer
        Return (level * 5000) + getMoney() + (shieldsLeft * 800)
    End Function
    Private Sub reachedMillestont()
        money = money + 10000
        boostFunds = 10000
        shieldsLeft = shieldsLeft + 1
    End Sub

    Private Sub lstServers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Discovery replies are split on ';' with the address first and the game name second, so "A;B"
    ''' is listed as "B Host - A Decity Game from (A)", the form that btnMultiPlayerJoin_Click
    ''' parses back. A reply with no ';' throws and is shown in a message box.
    ''' </summary>
    Private Sub serverfound_(ByVal no As String)
        Try
            Dim da() As String = no.Split(";"c)
            lstServers.Items.Add(da(1) & " Host - A Decity Game from (" & da(0) & ")")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, String.Empty)
        End Try
    End Sub
    Private Sub frmDecity_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        translateLanguage(Me, ToolTip1)
        ' Lets handlers of net's events touch controls directly even when they are raised off the
        ' UI thread, instead of WinForms throwing.
        CheckForIllegalCrossThreadCalls = False
        Me.Show()
        net = New CyneTia.JC.Net
        AddHandler net.ServerFound, AddressOf serverfound_
        AddHandler net.DataArrival, AddressOf dataarival_
        ' Servers are searched for only when the FindLanGames setting is on, and results reach
        ' lstServers through serverfound_.
        If My.Settings.FindLanGames Then net.findServer(lstServers, "decity")
        SetStyle(DoubleBuffered, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()
        ' These starting values match the reset in startGame.
        lives = 5
        level = 0
        misses = 0
        hits = 0
        shieldsLeft = 1
        boostFunds = 0
        money = 3000
        ' Slots are fixed by use: 1 explosion, 2 missile, 4 airstrip, 5 jet, 6 bullets, 47 to 50
        ' building frames and 94 to 99 scoreboard and ammo art; each file is read from the decity
        ' folder beside the executable.
        sc(1) = Image.FromFile(Application.StartupPath & "/decity/star.jpg")
        sc(2) = Image.FromFile(Application.StartupPath & "/decity/ship.gif")
        sc(3) = Image.FromFile(Application.StartupPath & "/decity/moonbase.gif")
        sc(4) = Image.FromFile(Application.StartupPath & "/decity/airstrip.gif")
        sc(5) = Image.FromFile(Application.StartupPath & "/decity/jet.gif")
        sc(6) = Image.FromFile(Application.StartupPath & "/decity/bullet.gif")
        sc(47) = Image.FromFile(Application.StartupPath & "/decity/buildingFrame1.gif")
        sc(48) = Image.FromFile(Application.StartupPath & "/decity/buildingFrame2.gif")
        sc(49) = Image.FromFile(Application.StartupPath & "/decity/buildingFrame3.gif")
        sc(50) = Image.FromFile(Application.StartupPath & "/decity/buildingFrame4.gif")
        sc(94) = Image.FromFile(Application.StartupPath & "/decity/scoresPanel1.gif")
        sc(95) = Image.FromFile(Application.StartupPath & "/decity/powerUpFrame3.gif")
        sc(96) = Image.FromFile(Application.StartupPath & "/decity/powerUpFrame1.gif")
        sc(97) = Image.FromFile(Application.StartupPath & "/decity/powerUpFrame2.gif")
        sc(98) = Image.FromFile(Application.StartupPath & "/decity/scoreboardBody.gif")
        sc(99) = Image.FromFile(Application.StartupPath & "/decity/powerUpFrame4.gif")
        Height = 361
        Width = 813

    End Sub
    ''' <summary>
    ''' Places the armed building type at the cursor's X on the ground row, 24 pixels above the
    ''' bottom, for 1000. The mode is cleared even when money is short, so the player must arm
    ''' again.
    ''' </summary>
    Private Sub placeBuilding()
        If money >= 1000 Then
            buildings(buildingCount).buildingType = CShort(mode)
            buildings(buildingCount).status = 2
            buildings(buildingCount).X = CShort(jetStream_.X)
            buildings(buildingCount).Y = CShort(screenSize.Height - 24)
            money = money - 1000
            buildingCount += 1
        End If
        mode = 0
        gameArea.Cursor = Cursors.Cross
    End Sub
    Public Sub updatePrbAmmoColor() 'COLOR-CODES ALERT WHEN WEAPONS ARE LOW IN AMMO

    End Sub
    Private Sub frmDecity_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

        reset = True
    End Sub
    ''' <summary>
    ''' The picture boxes pass 0 to 2, giving mode 1 to 3; mode 0 means no placement is pending.
    ''' With too little money the mode is still set, and placeBuilding checks the money again.
    ''' </summary>
    Private Sub makeModeIsActive(ByRef newMode As Integer) 'MODE INDICATES THE TYPE OF STRUCTURE CURRENTLY ACTIVE
        mode = newMode
        mode = mode + 1
        ' For example, makeModeIsActive(2) gives mode 3, and any larger input is capped at 3.
        If mode > 3 Then mode = 3
        If money > 999 Then
            gameArea.Cursor = Cursors.SizeAll
        Else
            Beep()
        End If


    End Sub
    Private Sub gameArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gameArea.Click
        ' With a type armed the click builds; otherwise it arms the type that follows the last one
        ' built.
        If Not mode = 0 Then placeBuilding() Else nextBuilding()
    End Sub
    Public Sub fireMissile()
        'fire missile from random building !!
        missiles(missileCount).status = 2
        ' X is a whole number from 1 to width - 24, so the 24-pixel missile starts inside the
        ' area; a width of 760 gives 1 to 736.
        missiles(missileCount).X = CShort(Int(Rnd() * (gameArea.ClientRectangle.Width - 24)) + 1)
        missiles(missileCount).Y = 0
        ' After slot 100 the index wraps to 0, so the oldest slot is reused whether or not that
        ' missile is still falling.
        If missileCount < 100 Then
            missileCount += 1
        Else
            missileCount = 0
        End If
    End Sub
    Public Sub buildingProduction()
        'builders build more buildings
        Dim b As buildingClass
        ' Every live slot is visited, so each type 1 building adds 100 and each type 2 building
        ' adds one round for 10 while ammo is under 10. With three type 2 buildings and 8 rounds,
        ' the first two bring ammo to 10 and the third does nothing.
        For Each b In buildings
            If b.status Then
                'got money ?
                If b.buildingType = 1 Then
                    'it's an oil fact - that means you recieve a little cash for each building
                    money += 100
                End If
                'missile factor
                If b.buildingType = 2 Then
                    If currentPrbAmmo < 10 Then 'MODIFY THIS VALUE TO INCREASE OR DECREASE RELOAD SPEED
                        updatePrbAmmoColor()
                        currentPrbAmmo = currentPrbAmmo + 1
                        money = money - 10 'MODIFY THIS VALUE TO INCREASE OR DECREASE COST OF FIRING
                    End If
                End If
            End If
        Next
    End Sub


    Private Sub mouseY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mouseY.Click
        lives = 100000

    End Sub
    ''' <summary>
    ''' A live building is destroyed when its corner lies inside a box around a live missile: X
    ''' between missile.X - 34 and missile.X + 24 and Y within 24 either way, all bounds exclusive.
    ''' A missile at (100, 200) covers X 67 to 123 and Y 177 to 223. The airstrip, type 48, is never
    ''' destroyed.
    ''' </summary>
    Public Sub missileBoomCheck()

        For Each missile In missiles
            If missile.status Then
                For Each b In buildings
                    If b.status Then
                        If b.X < missile.X + 24 And b.X > missile.X - 34 And b.Y < missile.Y + 24 And b.Y > missile.Y - 24 And Not b.buildingType = 48 Then b.status = 0
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Restores the starting stats, rebuilds the round in the current mode and announces the player
    ''' over the network again.
    ''' </summary>
    Sub startGame()
        lives = 5
        level = 0
        misses = 0
        hits = 0
        shieldsLeft = 1
        boostFunds = 0
        money = 3000
        initGameForm(gameState)
        net.sendText("switchMode" & playerName & "dcommand")
    End Sub

    ''' <summary>
    ''' Each tick while not paused, it sends the score when connected, enables the shield while any
    ''' are left, checks missiles against buildings, may launch a missile, runs the count schedule,
    ''' then paints the frame into backBuf and shows it. Setting reset stops the timer even while
    ''' paused.
    ''' </summary>
    Private Sub mainTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrGameLoop.Tick
        Dim g As Graphics
        g = Graphics.FromImage(backBuf)
        If Not gameOver Then
            If net.connected = True Then
                net.sendText("score;" & getScore() & ";player;" & playerName)

            End If

            count += 1
            If shieldsLeft > 0 Then
                picShield.Enabled = True
            Else
                picShield.Enabled = False
            End If
            missileBoomCheck()
            Dim idx As Short
            ' idx is a random number from 1 to level + 100, and values above 95 launch a missile:
            ' at level 0 that is 5 chances in 100 per tick, at level 10 it is 15 in 110.
            idx = CShort(Int(Rnd() * (level + 100)) + 1)
            If idx > 95 Then fireMissile()

            ' Counts 5 and 6 do nothing; count 9 runs production and count 20 updates the missile
            ' button, each once per 30-tick cycle.
            If count = 5 Then
            ElseIf count = 6 Then
            ElseIf count = 9 Then
                buildingProduction()
            ElseIf count = 20 Then
                ' The button follows money here, but the steps below may enable it again.
                If money >= 4000 Then btnFireMissile.Enabled = True Else btnFireMissile.Enabled = False
                ' Until the button reaches OLE 255, each visit steps it one stage, 65280 to 65535
                ' and then 65535 to 255. The 65535 check runs first, so a colour that has just
                ' turned to 65535 waits for the next visit, and the full cycle takes two visits.
                If ColorTranslator.ToOle(btnFireMissile.BackColor) <> 255 Then
                    If ColorTranslator.ToOle(btnFireMissile.BackColor) = 65535 Then
                        btnFireMissile.BackColor = ColorTranslator.FromOle(255)
                    End If
                    If ColorTranslator.ToOle(btnFireMissile.BackColor) = 65280 Then
                        btnFireMissile.BackColor = ColorTranslator.FromOle(65535)
                    End If
                    If frameDelay < 2 Then
                        frameDelay += 1
                    Else
                        btnFireMissile.Enabled = True
                    End If
                End If
                'reset count
            ElseIf count > 29 Then
                count = 0
            End If
            paintBackGround(g)
            gameArea.BackgroundImage = backBuf
        End If
        If reset Then tmrGameLoop.Enabled = False
    End Sub
    ''' <summary>
    ''' Each tick pauses the game loop through gameOver and stops this timer while askAQuestion
    ''' runs, then restarts both. A true answer adds 1000, a level, a life and a shield and shortens
    ''' the game-loop interval; a false one costs 2000.
    ''' </summary>
    Private Sub timer2_tick_(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'BullDozer / Enforcement Agency
        If Not gameOver Then
            Application.DoEvents()
            Beep()
            Timer2.Enabled = False
            gameOver = True

            If askAQuestion() Then
                'give big points reward for questions
                money = money + 1000
                level = level + 1
                ' The interval shrinks by a tenth of itself each time: 100 ms becomes 90, then 81.
                tmrGameLoop.Interval -= (tmrGameLoop.Interval * 0.1)
                lives = lives + 1
                shieldsLeft = shieldsLeft + 1
                MsgBox("CORRECT ANSWER!  Shields, and lives were awarded for surviving SQT - current Level: " & level & ", current funding: " & money, MsgBoxStyle.OkOnly, String.Empty)
            Else
                'losses for missing questions
                money = money - 2000
                MsgBox("INCORRECT ANSWER!  you've lost some cash to reinforce your shields.  Your current funding is: " & money, MsgBoxStyle.OkOnly, String.Empty)
            End If
            Activate()
            Timer2.Enabled = True
            gameOver = False
        End If
    End Sub
    ''' <summary>
    ''' Clears the placeholder prompt on entry but keeps any other text.
    ''' </summary>
    Private Sub txtChat_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChat.Enter

        If txtChat.Text = "EMOTE AND CLICK TO CHAT. " Then
            txtChat.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Enter sends the line as chat, only while connected, and leaves the text in place otherwise;
    ''' a key character of 0 is swallowed.
    ''' </summary>
    Private Sub sendmessage_keypress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChat.KeyPress
        Dim keyCode As Short = CShort(Asc(e.KeyChar))
        If (keyCode = Keys.Return) Then
            ' RETURN
            If net.connected Then
                ' The leading "says: " is what dataProcessor looks for; it strips those six
                ' characters and shows the rest.
                net.sendText("says: " & playerName & " says: " & txtChat.Text)

                txtChat.Text = ""

                txtChat.Focus()
            End If
        ElseIf (keyCode = 0) Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtMessages_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMessages.TextChanged
        ' Moves the caret to the end of the text after each change, keeping the newest message at
        ' the caret.
        txtMessages.SelectionStart = Len(txtMessages.Text)
    End Sub

    ''' <summary>
    ''' Asks until a name that is not blank after trimming is given, then, while connected,
    ''' announces the player, enters the chat lobby and reports the score.
    ''' </summary>
    Private Sub ChatCenter()
        While Len(playerName) = 0
            '----------------------------------------------
            'check if logged in
            '-------------------------------------------
            playerName = Trim(InputBox("Enter Your Nick Name"))

        End While
        If net.connected Then

            net.sendText("switchMode" & playerName)

            net.sendText("says: " & playerName & " At Time " & (Now) & " is in chat lobby")

            net.sendText("score;" & getScore() & ";player;" & playerName)
        End If
    End Sub
    ''' <summary>
    ''' Every text received from the network arrives here; empty text is dropped.
    ''' </summary>
    Private Sub dataarival_(ByVal no As String)
        'fire of methods to deal with current input
        If no = String.Empty Then
            Exit Sub
        Else
            dataProcessor(no)
        End If

    End Sub
    ''' <summary>
    ''' Checks for prefixes anywhere in the text in a fixed order: chat, attack, score, new player,
    ''' then the full score or message boards. Score and new-player texts end processing, so the
    ''' later checks never run for them.
    ''' </summary>
    Private Sub dataProcessor(ByRef str As String)
        'deal with the string
        Dim i As Integer
        Dim numbers() As String
        Dim m As String
        If InStr(str, "says: ") Then
            ' Mid from 7 drops the leading "says: ", so chat text must start with it; the whole
            ' log is then broadcast back out.
            m = Mid(str, 7)
            txtMessages.Text = txtMessages.Text & m & vbCrLf

            net.ServerBroadcast("Messages:" & vbCrLf & txtMessages.Text)
        End If
        'deal with the commands
        If InStr(str, "setItemCount") And ColorTranslator.ToOle(btnFireMissile.BackColor) = 255 Then
            fireMissile()
            fireMissile()
            fireMissile()
            fireMissile()
            fireMissile()
            fireMissile()
            fireMissile()
            fireMissile()
            fireMissile()

        End If
        If InStr(str, "score;") Then
            ' Scores are sent as "score;" & score & ";player;" & name, so field 0 is read as the
            ' score and field 2 as the name. Names match without regard to case, and a name not
            ' yet in scoreList is ignored here.
            numbers = extractText(str, "score;", "", 0, 0).Split(";"c)
            For i = 0 To scoreList.Count - 1
                If scoreList(i).strPlayer.ToLower() = numbers(2).ToLower().Trim() Then
                    Dim tem As New Scores
                    tem.strPlayer = numbers(2).Trim
                    tem.intScore = CInt(numbers(0))
                    scoreList(i) = tem
                    Exit For
                End If
            Next
            sortScore()
            Exit Sub
        End If

        ' Each switchMode text appends an entry with score 0, even when the name is already
        ' listed.
        If InStr(str, "switchMode") Then
            Dim m1 As String = extractText(str, "switchMode", "", 0, 0)
            Dim o As New Scores
            o.strPlayer = m1
            o.intScore = 0
            scoreList.Add(o)
            sortScore()
            Exit Sub
        End If
        ' These carry a whole board and replace the local text outright.
        If InStr(str, "Scores:" & vbCrLf) Then
            txtScore.Text = extractText(str, "Scores:" & vbCrLf, "", 0, 0)
        ElseIf InStr(str, "Messages:" & vbCrLf) Then
            txtMessages.Text = extractText(str, "Messages:" & vbCrLf, "", 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the score text in scoreList order, one line per entry, and broadcasts it. Off the
    ''' UI thread it runs itself again through Invoke, and the broadcast after the If also runs on
    ''' the calling thread.
    ''' </summary>
    Private Sub sortScore()
        If Me.InvokeRequired Then

            Me.Invoke(New ScoreDelegate(AddressOf sortScore))
        Else

            txtScore.Clear()

            For I As Integer = 0 To scoreList.Count - 1
                Dim entry As String = scoreList(I).strPlayer & " is commanding at a level of " & scoreList(I).intScore
                txtScore.Text = txtScore.Text & entry & vbCrLf
            Next
        End If
        net.ServerBroadcast("Scores:" & vbCrLf & txtScore.Text)
    End Sub
    ''' <summary>
    ''' Reads the number after phrase: for "level=12" with phrase "level=", InStr gives 1, Mid
    ''' starts at 7 and Val returns 12. Val stops at the first character that cannot continue a
    ''' number and gives 0 when no number starts there.
    ''' </summary>
    Public Function findNumber(ByRef str As String, ByRef phrase As String) As Short
        Dim found As Short
        found = CShort(InStr(str, phrase))
        findNumber = CShort(Val(Mid(str, Len(phrase) + found)))
    End Function
    ''' <summary>
    ''' Refreshes the scoreboard art and labels; money is shown with digit grouping, and the level
    ''' label shows level + 1, so level 0 reads 1.
    ''' </summary>
    Private Sub paintGame(ByRef g As Graphics)
        paintScoreboard()
        lblScore.Text = CStr(getScore())
        lblMoney.Text = money.ToString("#,##,###")
        lblHits.Text = CStr(hits)

        lblMisses.Text = CStr(misses)
        lblLevel.Text = CStr(level + 1)
        lblLives.Text = CStr(lives)
        picShield.Invalidate()
    End Sub
    ''' <summary>
    ''' Draws straight onto Panel1, not the back buffer, and only when ammo has changed since the
    ''' last draw. One icon is drawn for each round from the second upward, 18 pixels apart from x
    ''' 126, so 10 rounds give 9 icons ending at x 270 and 1 round gives none. The icon art depends
    ''' on total ammo: over 7, 5 to 7, or 4 and below.
    ''' </summary>
    Private Sub paintScoreboard()
        'PAINTS THE SCOREBOARD GUI
        If currentPrbAmmo = lastKnownAmmo Then
        Else
            lastKnownAmmo = currentPrbAmmo
            Dim g As Graphics
            g = Panel1.CreateGraphics
            g.DrawImage(sc(99), 0, 0, Panel1.Width, Panel1.Height)
            Dim i As Integer
            For i = 2 To currentPrbAmmo
                If currentPrbAmmo > 7 Then
                    'SO YOU'RE LOADED WITH PRB'S ?
                    g.DrawImage(sc(97), (90 + i * 18), 20, (sc(97)).Width, (sc(97)).Height)
                ElseIf currentPrbAmmo > 4 Then
                    'Your weapons L O W W W W W W W W W W W W W W W W W W W W W W W W W !!!!!!!!!!!!!!!
                    g.DrawImage(sc(96), (90 + i * 18), 20, (sc(97)).Width, (sc(97)).Height)
                Else
                    'You'll need to re-load those hypersonic rounds, bud.
                    'this is the color of the the PRB management LED's - make sure you buy more ammo (and soon, space cadet)
                    g.DrawImage(sc(95), (90 + i * 18), 20, (sc(97)).Width, (sc(97)).Height)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Layer order: board background, buildings, jet stream, missiles, labels, then explosions. The
    ''' stream and missile painters open their own Graphics on backBuf, so every layer ends up in
    ''' the same bitmap.
    ''' </summary>
    Private Sub paintBackGround(ByRef g As Graphics)
        g.DrawImage(sc(98), 0, 0, gameArea.Width, gameArea.Height)
        paintBuildings(g)
        jetStreamGUI()
        paintMissiles()
        paintGame(g)
        gameArea.Invalidate()
        paintBullets(g)
    End Sub
    ''' <summary>
    ''' The stream follows the cursor; the next tick draws it at the new height.
    ''' </summary>
    Private Sub gameArea_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gameArea.MouseMove
        jetStream_ = e.Location
    End Sub
    ''' <summary>
    ''' Arms the building type that follows the last one placed: 1, 2, 3 and round again.
    ''' </summary>
    Private Sub nextBuilding()
        ' Last type 48 gives 48 Mod 3 = 0, so mode 1; last type 3 also gives mode 1. buildingCount
        ' must be at least 1 here, and initGameForm sets it to 2.
        makeModeIsActive(buildings(buildingCount - 1).buildingType Mod 3)
    End Sub
    ''' <summary>
    ''' Type 48 is the airstrip; types 1 to 3 use the building frames sc(47) to sc(49).
    ''' </summary>
    Private Sub paintBuildings(ByRef g As Graphics)
        For Each b As buildingClass In buildings
            If b.status Then
                If b.buildingType = 48 Then
                    g.DrawImage(sc(4), b.X, b.Y, 24, 24)
                Else
                    ' Type t draws slot 46 + t, so types 1 to 3 use slots 47 to 49.
                    g.DrawImage(sc(46 + b.buildingType), b.X, b.Y, 24, 24)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' The jet stream runs across the game area at the cursor's height, with its bullets under it.
    ''' </summary>
    Private Sub jetStreamGUI()
        Dim g As Graphics = Graphics.FromImage(backBuf)
        ' After scaleStreamImages the jet image spans the area from x 0, with the bullet strip
        ' directly under it.
        g.DrawImage(sc(5), 0, jetStream_.Y)
        g.DrawImage(sc(6), 0, jetStream_.Y + sc(5).Height)
    End Sub
    ''' <summary>
    ''' Missiles fall 3 pixels a frame. One that meets the jet stream while there is ammo is shot
    ''' down (a hit, one round used); one that falls past the ground is a miss and costs a life.
    ''' </summary>
    Private Sub paintMissiles()
        Dim g As Graphics = Graphics.FromImage(backBuf)
        For Each missile As missileClass In missiles
            If missile.status Then
                missile.Y += CShort(3)
                ' A hit needs the missile's 24-pixel box to overlap the band from the cursor's Y
                ' to the bottom of the bullet strip; each hit spends a round, so with 0 ammo
                ' missiles pass through.
                If currentPrbAmmo > 0 And missile.Y + 24 > jetStream_.Y And missile.Y < jetStream_.Y + sc(5).Height + sc(6).Height Then
                    missile.status = 0
                    hits += 1
                    currentPrbAmmo -= 1
                    Dim boom As New graphicStar
                    boom.s = sc(1)
                    boom.location = New Point(missile.X, missile.Y)
                    boom.sz = New Point(24, 24)
                    ' An expireFrame of 5 keeps the explosion on screen for five frames in
                    ' paintBullets.
                    boom.expireFrame = 5
                    star.Add(boom)
                ElseIf missile.Y > screenSize.Height Then
                    missile.status = 0
                    misses += 1
                    lives -= 1
                    If lives < 1 Then gameOver = True
                Else
                    g.DrawImage(sc(2), missile.X, missile.Y, 24, 24)
                End If
            End If
        Next
    End Sub
    Private Sub paintBullets(ByRef g As Graphics)
        'reate a list and a frame delay for this code 
        'to animate and particles on the screen.  Add them
        'to the list or if a particle is expired remove it from the list
        Dim particlesToRemove As New List(Of graphicStar)
        For i As Integer = 0 To star.Count - 1

            g.DrawImage(star(i).s, star(i).location.X, star(i).location.Y, star(i).sz.X, star(i).sz.Y)
            ' A sprite with expireFrame n is drawn n times: at 1 it is drawn once more and queued
            ' for removal, otherwise a copy is decremented and stored back, since indexing a list
            ' of structures returns copies.
            If star(i).expireFrame = 1 Then
                particlesToRemove.Add(star(i))
            Else
                Dim pc As graphicStar = star(i)
                pc.expireFrame -= 1
                star(i) = pc

            End If
        Next
        For Each particle As graphicStar In particlesToRemove
            ' Removal waits until after the drawing loop so indexes stay valid; Remove matches by
            ' value and takes the first equal entry.
            star.Remove(particle)
        Next
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The three picture boxes arm types 1, 2 and 3.
        makeModeIsActive(0)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        makeModeIsActive(1)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        makeModeIsActive(2)
    End Sub

    ''' <summary>
    ''' Spending a shield needs at least one left.
    ''' </summary>
    Private Sub picShield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picShield.Click
        If shieldsLeft > 0 Then
            boostFunds = 100
            shieldsLeft = shieldsLeft - 1

        End If

    End Sub

    Private Sub picShield_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picShield.Paint
        ' Draws the shield count over the picture on each repaint, which paintGame requests every
        ' frame.
        e.Graphics.DrawString(CStr(shieldsLeft), lblHits.Font, Brushes.White, New Point(80, 68))
    End Sub

    Private Sub lblScore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblScore.Click
        ' Toggling gameOver pauses or resumes the game loop's frame work, as the Pause key does.
        gameOver = Not gameOver
    End Sub

    ''' <summary>
    ''' While connected, the peer is told first and DoEvents gives the sends a chance to run; both
    ''' timers are stopped before the connection is disposed, so no tick uses it afterwards.
    ''' </summary>
    Private Sub frmDecity_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'stop timers
        If net.connected Then
            net.sendText("switchMode" & playerName & "addHero")
            net.sendText("closing")
            Application.DoEvents()
        End If

        Timer2.Enabled = False
        tmrGameLoop.Enabled = False

        net.Dispose()
    End Sub

    Private Sub btnJoinByIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJoinByIP.Click

        Dim connection As String
        ' Both join paths connect on port 1244.
        connection = InputBox("Enter Connection Info in this format: xxx.xxx.xxx.xxx", 32, "127.0.0.1")
        Try
            ' A connected player enters the chat lobby before the game screen is built.
            connect(connection, 1244)
            If net.connected Then
                ChatCenter()
                initGameForm(gameStates.multiJoined)
            Else
                MsgBox("Couldnt connect to " & connection & ".", MsgBoxStyle.OkOnly, String.Empty)
            End If
        Catch
            MsgBox("Couldnt connect to " & connection & "!", MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Drops any existing connection, then does a handshake: it sends "Decity" in ASCII and reads
    ''' one reply. Only when that reply contains "player", in any case, does it send back the
    ''' address text and call startStreamWatcher; otherwise the connection stays open without it.
    ''' </summary>
    Private Sub connect(ByVal connectTo As String, ByVal port As Integer)
        If net.connected = True Then
            net.close()
        End If
        net.connect(connectTo, port)
        If net.connected = True Then
            Dim bytes_get() As Byte
            Dim buff() As Byte = System.Text.Encoding.ASCII.GetBytes("Decity")
            net.sendData(buff, net.stream)
            bytes_get = net.receiveData(net.stream)

            If System.Text.Encoding.ASCII.GetString(bytes_get).ToLower.Contains("player") Then
                Dim no As String = (System.Text.Encoding.ASCII.GetString(bytes_get))
                no.Split(";"c)
                buff = System.Text.Encoding.ASCII.GetBytes(connectTo)
                net.sendData(buff, net.stream)
                net.startStreamWatcher()
            End If
        End If

    End Sub

    Private Sub btnMultiPlayerJoin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMultiPlayerJoin.Click
        '-----------------------------------------------------------------------------
        'join low lag online game
        If lstServers.SelectedIndex > -1 Then
            Dim ipAddress As String = lstServers.SelectedItem.ToString
            ' Takes the text after "(" and drops the final ")", undoing the list format built in
            ' serverfound_.
            ipAddress = ipAddress.Substring(ipAddress.IndexOf("(") + 1)
            ipAddress = ipAddress.Substring(0, ipAddress.Length - 1)
            connect(ipAddress, 1244)
            Try
                If net.connected Then
                    While Len(playerName) = 0
                        '----------------------------------------------
                        'check if logged in
                        '-------------------------------------------
                        playerName = Trim(InputBox("Enter Your Nick Name"))
                    End While
                    If net.connected Then
                        net.sendText("switchMode" & playerName)
                        net.sendText("says: " & playerName & " At Time " & (Now) & " is in chat lobby")
                    End If
                    'start a new game at level 0
                    initGameForm(gameStates.multiJoined)
                Else
                    MsgBox("Couldnt connect to " & ipAddress & ".", MsgBoxStyle.OkOnly, String.Empty)
                End If
            Catch
                MsgBox("Couldnt connect to " & ipAddress & "!", MsgBoxStyle.OkOnly, "Error")

            End Try
        End If
    End Sub
    Private Sub frmDecity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If (e.KeyCode = Keys.Pause) Then
            gameOver = Not gameOver
        End If
    End Sub

    Private Sub gameArea_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gameArea.Paint

    End Sub

    Private Sub txtChat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChat.TextChanged
    End Sub
End Class
