Option Strict On
Option Explicit On

Imports System.Drawing.Drawing2D

Friend Class frmPingPong
    Inherits System.Windows.Forms.Form

    Private paddleLenX As Integer
    Private paddleLenY As Integer
    Private bufferImage As Bitmap
    Private scoreStart As Long
    Private scoreLength As Long
    Private deltaX As Integer 'NUMBER OF PIXELS TO MOVE BALL HOR WITH EACH TIMER INTERVAL
    Private deltaY As Integer 'NUMBER OF PIXELS TO MOVE BALL VERT WITH EACH TIMER INTERVAL
    Private paddleX As Integer 'X-COORD OF PADDLE CENTER
    Private paddleY As Integer
    Private startX As Integer 'HOLDS X-COORD OF BALL
    Private startY As Integer 'HOLDS Y-COORD OF BALL
    Private ballColor As Integer
    Private levelCount As Integer
    Dim lifecounter As Integer
    Private playerScore As Integer
    Private computerScore As Integer
    Dim timerDisplay As Object
    Dim backgroundImages() As Image = New Image(100) {}
    Dim blueBackground As Boolean = False
    Dim sleeptime As Integer
    Dim minigametime As Integer
    Dim ply As Integer
    Dim plgy As Integer
    Dim plgx As Integer


    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True

        ' These styles together route all painting through user paint with double buffering, which
        ' cuts flicker at the 40 ms tick.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        startX = 50 'STARTING POSITION
        startY = 50
        ' Only the RGB part matters; drawBall forces alpha to 255.
        ballColor = -1047483633

        deltaX = 3 'SPEED AND DIRECTION
        deltaY = 3

        ' The scoreboard shows levelCount - 1, so the display starts at 1. At each level check
        ' this value also becomes the ball speed in pixels per tick.
        levelCount = 2

        ' Image.FromFile throws if a file is missing, which stops the form from loading. Index 0
        ' stays empty and only index 1 is drawn.
        backgroundImages(1) = Image.FromFile(My.Application.Info.DirectoryPath & c.ar(-1384844709))
        backgroundImages(2) = Image.FromFile(My.Application.Info.DirectoryPath & c.ar(-1384844679))
        backgroundImages(3) = Image.FromFile(My.Application.Info.DirectoryPath & c.ar(-1384844406))
        backgroundImages(4) = Image.FromFile(My.Application.Info.DirectoryPath & c.ar(-1384844390))
    End Sub

    'THIS PRPOCEDURE DRAWS EVERYTHING TO SCREEN
    Private Sub PaintStuff()

        'CREATES A GRAPHICS OBJECT TO FREE UP THE ON-SCREEN GRAOHICS OBJECT FOR THE DRAWSTUFF PROCEDURE
        Dim g As Graphics

        'ERASES EVERYTHING
        Dim bmp As Bitmap = New Bitmap(Width, Height)
        g = Graphics.FromImage(bmp)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        g.FillRectangle(Brushes.Black, New Rectangle(0, 0, Width, Height))

        drawBackground(g) 'background

        drawBall(g) 'ball
        drawPaddle(g)
        drawScoreboard(g)

        ' The new frame is assigned before the old one is disposed, so the form never holds a
        ' disposed image; disposing each frame frees its GDI memory every tick.
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = bmp
        g.Dispose()
        If Not (oldImage Is Nothing) Then
            oldImage.Dispose()
        End If

    End Sub

    'ACTUALLY DRAWS THE BALL
    Private Sub drawBall(ByRef g As Graphics)
        Dim fillBallColor As Color 'USED TEMPORARILY TO SET THE ALPHA LEVEL TO 100%
        fillBallColor = Color.FromArgb(ballColor) 'used to find the individual components of the hex number

        ' Color.FromArgb(Integer) takes alpha from the high byte, and random colours below 2^24
        ' have alpha 0, so without this step they would be invisible.
        fillBallColor = Color.FromArgb(255, fillBallColor) 'set the alpha level to 100%
        Using fillBrush As New SolidBrush(fillBallColor)
            g.FillEllipse(fillBrush, New Rectangle(startX, startY, 30, 30))
        End Using
    End Sub

    'DRAWS THE PADDLE
    Private Sub drawPaddle(ByRef g As Graphics)
        ' The paddle is 50 wide, centred on paddleX, with its top edge at the mouse's y.
        g.FillRectangle(Brushes.Blue, New Rectangle(paddleX - (25), paddleY, 50, 15))
    End Sub

    'DRAWS THE SCOREBOARD
    Private Sub drawScoreboard(ByRef g As Graphics)
        scoreStart = 0
        scoreLength = 10
        Using scoreFont As New Font(c.ar(-1384844372), 35, FontStyle.Bold, GraphicsUnit.Pixel), playerBrush As New SolidBrush(Color.FromArgb(167, 229, 255)), computerBrush As New SolidBrush(Color.FromArgb(255, 167, 167)), levelBrush As New SolidBrush(Color.FromArgb(167, 255, 169))
            g.DrawString(CStr(addLeadingZeros(CStr(playerScore))), scoreFont, playerBrush, New Point(134, 510))
            g.DrawString(CStr(addLeadingZeros(CStr(computerScore))), scoreFont, computerBrush, New Point(374, 510))
            g.DrawString(CStr(addLeadingZeros(CStr(levelCount - 1))), scoreFont, levelBrush, New Point(624, 510))
        End Using
    End Sub

    'DRAWS der HINTERGRUND
    Private Sub drawBackground(ByRef g As Graphics)
        g.DrawImage(backgroundImages(1), 0, 0, backgroundImages(1).Width, backgroundImages(1).Height)

    End Sub

    'DRAWING HAPPENS EVERY TIME THE TIMER FIRES
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim leftPaddle As Integer = paddleX - (25)
        Dim rightPaddle As Integer = paddleX + (25)

        Dim g As Graphics = Me.CreateGraphics()
        Dim myPen As Pen

        'IS THE BALL DIRECTLY ON TOP OF THE PADDLE?
        If (((startY + 30 >= paddleY) And (startY + 30 <= (paddleY + 15))) And ((startX + 30 >= leftPaddle) And (startX <= rightPaddle))) Then
            If deltaY > 0 Then
                deltaY = -deltaY
                playerScore = playerScore + 1
            End If
            myPen = New Pen(Brushes.Red)
        Else
            myPen = New Pen(Brushes.Yellow)
        End If

        If blueBackground Then
            g.DrawRectangle(myPen, New Rectangle(startX, startY, 30, 30))
            g.DrawRectangle(myPen, New Rectangle(leftPaddle, paddleY, (rightPaddle - leftPaddle), 15))
        End If
        myPen.Dispose()
        g.Dispose()

        startY = startY + deltaY
        startX = startX + deltaX

        timerhandling()
        paddleControl()

        'DISPLAY
        PaintStuff()
    End Sub

    'THIS HANDLES CONTROL
    Private Sub PaddleMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
        Dim x As Single = eventArgs.X
        Dim y As Single = eventArgs.Y

        If True Then
            paddleX = CInt(x)
            paddleY = CInt(y)
        End If

    End Sub

    Private Sub form_resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub timerhandling()
        lifecounter = lifecounter + 1

        ' Fires every 1001 ticks, about 40 seconds at 40 ms. The timer is stopped so no ticks run
        ' while the question dialog is open.
        If lifecounter > (1000) Then
            lifecounter = 0

            Timer1.Enabled = False

            Dim answeredRight As Boolean = askAQuestion()

            ' The level rises only when the player leads and answers correctly. A wrong answer
            ' while leading leaves it unchanged; not leading lowers it by one, but never below 1.
            ' Scores are never reset.
            If playerScore > computerScore Then
                If answeredRight = True Then
                    levelCount = levelCount + 1
                    Module1.MsgBox(c.ar(-1384844339) & CStr(levelCount) & c.ar(-1384844299) & CStr(playerScore) & c.ar(-1384844537) & CStr(computerScore) & c.ar(-1384862106), MsgBoxStyle.OkOnly, "")
                End If
            ElseIf levelCount <= 1 Then
                'DO NOTHING
            Else
                levelCount = levelCount - 1
            End If

            Timer1.Enabled = True


            'DELTAX
            If deltaX >= 0 Then
                ' Speed becomes levelCount but the direction is kept, e.g. level 3 moving left
                ' gives -3.
                deltaX = levelCount
            Else
                deltaX = -levelCount
            End If

            'DELTAY
            If deltaY >= 0 Then
                deltaY = levelCount
            Else
                deltaY = -levelCount
            End If


        End If

    End Sub

    Private Sub paddleControl()
        ' Each bounce flips the sign only while the ball is moving toward that edge, so a ball
        ' that overlaps an edge for several ticks does not jitter.
        If startY <= 0 Then
            If deltaY < 0 Then
                deltaY = -deltaY
            End If
            'generates colour randomly
            ballColor = CInt(Int(Rnd() * 16777213) + 1)
        End If

        If startX + 30 > Me.ClientRectangle.Width Then
            'turns left
            If deltaX > 0 Then
                deltaX = -deltaX
            End If
        End If

        If startX <= 0 Then
            If deltaX < 0 Then
                deltaX = -deltaX
            End If
        End If

        ' A ball that misses the paddle reaches the bottom edge; the computer scores once per
        ' bounce there.
        If startY + 30 > Me.ClientRectangle.Height Then
            If deltaY > 0 Then
                deltaY = -deltaY

                computerScore = computerScore + 1
                Me.Activate()
            End If
        End If
    End Sub
End Class
