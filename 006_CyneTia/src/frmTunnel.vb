' Runs a scrolling tunnel game on a timer. tunnelPosition2 holds the left-wall x position for each
' screen row; every tick it shifts down one row and a new random-walk value enters at the top. The
' arrow keys steer the ship sideways, and each tick tests the ship against both walls at row 300
' and counts the hits. startDrawing renders each frame off-screen into a new bitmap and shows it
' as gameArea's background image. After about a thousand ticks the timer pauses for askAQuestion:
' a right answer narrows the tunnel and advances the game count, and more than 100 hits closes the
' game.
Option Strict Off
Option Explicit On

Friend Class frmTunnel
	
	Dim frmHW As New frmCorrect
	Dim tunnelX As Object
	Dim shipX, shipy As Integer
    ''' <summary>
    ''' tunnelSizeY is the tunnel width in pixels between the walls, tunnelLoop counts ticks in the
    ''' current round, and tunnelTotalX is the running wall position that the random walk updates.
    ''' </summary>
    Dim shipx2, shipY2, moveSpeed, tunnelSizeY, tunnelLoop, tunnelTotalX As Integer
    Dim nextPeice As Integer
    ''' <summary>
    ''' The index is the screen row (y) and the value is the left wall's x for that row; row 1 holds
    ''' the newest piece, at the top.
    ''' </summary>
    Dim tunnelPosition2(500) As Integer
    Dim tunnelPosition3(500) As Integer
    Dim maxTunnelLoop As Integer
    Dim championImage(100) As Image
    Dim hitCount, shieldPower As Integer
    Dim totalGameDone As Integer
    Dim gameWeWere As Integer
    Dim xKeyDown As Boolean
    '
    Private Sub frmTunnel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Turn off flicker!!!
        tunnelTotalX = 0
        Me.KeyPreview = True
        ' Seeds Rnd so each run gets a different tunnel.
        Randomize()
        '
        ' Setup the First Tunnel
        '
        Call setupTunnel()
        '
        tunnelSizeY = 80
        shipX = 50
        shipy = 300
        Timer1.Enabled = True
        totalGameDone = 0
        hitCount = 0
        shieldPower = 100
        ' FromFile throws if a file is missing from the application folder, so loading stops here;
        ' index 1 is drawn as the ship and 4 and 5 as stats icons.
        championImage(1) = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/1.gif")
        championImage(2) = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/2.gif")
        championImage(3) = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/3.gif")
        championImage(4) = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Club.bmp")
        championImage(5) = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Diamond.bmp")
        gameArea.Location = New System.Drawing.Point(0, 0)
        ' startDrawing sizes its bitmap from gameArea, so this must come before the first draw.
        gameArea.Size = Me.Size
        '
        Call startDrawing()
        '
    End Sub
    Private Sub frmTunnel_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim getV1, getV2 As Short
        ' Left and Right move the ship 3 pixels for each key event, including auto-repeats while
        ' held.
        If KeyCode = System.Windows.Forms.Keys.Right Then
            getV1 = 3
            getV2 = 0
            Call moveTunnel(getV1, getV2)
        End If
        If KeyCode = System.Windows.Forms.Keys.Left Then
            getV1 = -3
            getV2 = 0
            Call moveTunnel(getV1, getV2)
        End If
        ' Up and Down pass a nonzero second value, which moveTunnel ignores, so these keys change
        ' nothing.
        If KeyCode = System.Windows.Forms.Keys.Up Then
            getV1 = 0
            getV2 = -1
            Call moveTunnel(getV1, getV2)
        End If
        If KeyCode = System.Windows.Forms.Keys.Down Then
            getV1 = 0
            getV2 = 1
            Call moveTunnel(getV1, getV2)
        End If
        '
    End Sub
    Private Sub moveTunnel(ByRef directionGoing As Short, ByRef directionGoing2 As Short)
        If directionGoing2 = 0 Then shipX = shipX + directionGoing
    End Sub

    Private Sub drawShip(ByRef DrawWhere As System.Drawing.Graphics)

        DrawWhere.DrawImage(championImage(1), shipX, shipy, championImage(1).Width, championImage(1).Height)

    End Sub
    Private Sub setupTunnel()
        Dim tunnelLoop As Short

        ' Filled from the bottom row up so that row 1 ends with the newest value, the same order
        ' moveDrawTunnel keeps; maxChanged 6 makes the starting tunnel drift half as often as
        ' during play.
        For tunnelLoop = 499 To 1 Step -1
            tunnelPosition2(tunnelLoop) = getNextStepTunnel2(6) ' Second Tunnel
        Next tunnelLoop
    End Sub
    ''' <summary>
    ''' A random walk: on about 1 call in 20 a new mode is picked, where 1 is straight, 2 drifts
    ''' right and 3 drifts left. In drift modes the wall moves 1 pixel with a chance of 1 in
    ''' maxChanged; Int(Rnd()*3) gives 0, 1 or 2, so with 3 the wall moves on one call in three.
    ''' </summary>
    Private Function getNextStepTunnel2(ByRef maxChanged As Short) As Short
        ' Keep count of each step!!!
        '
        Dim randomNumber As Short
        Dim getNumber As Short
        '
        If Int(Rnd() * 20) = 5 Then
            nextPeice = Int(Rnd() * 3) + 1
        End If
        ' These overrides keep the wall roughly between 10 and 375 by forcing the drift back,
        ' whatever mode was picked above.
        If tunnelTotalX < 10 Then
            nextPeice = 2
        End If
        If tunnelTotalX > 375 Then
            nextPeice = 3
        End If

        If nextPeice = 1 Then getNumber = tunnelTotalX
        '
        If nextPeice = 2 Then
            randomNumber = Int(Rnd() * maxChanged)
            If randomNumber = 1 Then tunnelTotalX = tunnelTotalX + 1
            getNumber = tunnelTotalX
        End If
        If nextPeice = 3 Then
            randomNumber = Int(Rnd() * maxChanged)
            If randomNumber = 1 Then tunnelTotalX = tunnelTotalX - 1
            getNumber = tunnelTotalX
        End If
        getNextStepTunnel2 = getNumber
        '
    End Function
    Private Sub moveDrawTunnel()
        Dim tunnelLoop As Short
        '
        For tunnelLoop = 499 To 1 Step -1

            ' Copying from the bottom up lets each row take the old value of the row above before
            ' that value is overwritten; row 500's old value is dropped. The tunnel scrolls down
            ' one pixel per tick.
            tunnelPosition2(tunnelLoop + 1) = tunnelPosition2(tunnelLoop)

        Next tunnelLoop
        '
        tunnelPosition2(1) = getNextStepTunnel2(3)
        '
    End Sub
    Private Sub drawTunnel2(ByRef DrawWhere As System.Drawing.Graphics)

        'Relative to left
        Dim tunnelLoop As Integer
        '
        For tunnelLoop = 1 To 500 Step 1

            ' Each wall is a two-pixel stub on row y, and the right wall sits tunnelSizeY further
            ' right; for example, value 120 with width 80 draws pixels 119–120 and 199–200.
            DrawWhere.DrawLine(System.Drawing.Pens.White, tunnelPosition2(tunnelLoop), (tunnelLoop), tunnelPosition2(tunnelLoop) - 1, (tunnelLoop))
            DrawWhere.DrawLine(System.Drawing.Pens.White, tunnelPosition2(tunnelLoop) + tunnelSizeY, (tunnelLoop), (tunnelPosition2(tunnelLoop) - 1 + tunnelSizeY), (tunnelLoop))


        Next tunnelLoop

    End Sub
    Private Sub frmTunnel_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        ' Prevents the window to get too tiny, causes lock-ups with subclassing
        On Error GoTo skipResizing2
        ' If drawing throws, for example when a zero-size gameArea makes the Bitmap constructor
        ' fail, the handler jumps past the size limits.
        Call startDrawing()
        ' Width*15 converts pixels to twips at 15 per pixel, so these lines keep the form at least
        ' 460 by 453 pixels.
        If Me.Width * 15 < 6900 Then Me.Width = 460
        If Me.Height * 15 < 6795 Then Me.Height = 453
        '
skipResizing2:
    End Sub
    Public Sub checkTotalHits()
        '
        If hitCount > 100 Then
            MsgBox("Sorry, you lose this game.", MsgBoxStyle.OkOnly, String.Empty)
            Timer1.Enabled = False
            Me.Visible = False
            Me.Close()
        End If
    End Sub
    Private Sub checkTunnelClicked()
        '
        If tunnelPosition2(300) > shipX - 0 Then
            shipX = shipX + 1
            If shieldPower < 0 Then shieldPower = 0
            Beep()
            hitCount = hitCount + 1
        End If
        If shipX > tunnelPosition2(300) + tunnelSizeY - 25 Then
            shipX = shipX - 1
            Beep()
            hitCount = hitCount + 1
        End If
        '
        If hitCount < 100 Then shieldPower = 100 - hitCount
        '
    End Sub
    Private Sub drawStats(ByRef DrawWhere As System.Drawing.Graphics)
        '
        DrawWhere.DrawString("00", New Font("Monotype", 30, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(Color.FromArgb(255, 124, 124)), New Point((200), (580)))
        '
        DrawWhere.DrawImage(championImage(4), 10, 565, championImage(4).Width, championImage(4).Height)
        DrawWhere.DrawImage(championImage(5), 450, 565, championImage(5).Width, championImage(5).Height)
        '
        DrawWhere.DrawString(addLeadingZeros(hitCount), New Font("Monotype", 30, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(Color.FromArgb(255, 124, 124)), New Point((40), (580)))
        '
        DrawWhere.DrawString(addLeadingZeros(totalGameDone + 1), New Font("Monotype", 30, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(Color.FromArgb(124, 201, 255)), New Point((525), (580)))
        '
        DrawWhere.DrawString(addLeadingZeros(shieldPower), New Font("Monotype", 30, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(Color.FromArgb(255, 124, 124)), New Point((320), (580)))
        '
    End Sub

    Public Sub displayStatsPopup()
        '
        MsgBox("Current Game: " & totalGameDone + 1 & vbLf & _
        "Hit Count: " & hitCount & vbLf & _
        "Shield Power: " & shieldPower, MsgBoxStyle.OkOnly, String.Empty)
        '
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '
        ' Game Loop
        '
        If Me.Visible Then

            ' Each tick tests collisions on the current rows, then scrolls, then redraws.
            checkTunnelClicked()

            moveDrawTunnel()
            Call startDrawing()
            '
            If tunnelLoop > 1000 Then
                tunnelLoop = 0
                ' The timer stays off while the modal dialogs are open, so no ticks run the game
                ' behind them.
                Timer1.Enabled = False
                Dim answeredRight As Boolean
                answeredRight = askAQuestion()
                If Me.Visible Then Me.Activate()
                Call checkTotalHits()
                Call displayStatsPopup()
                If answeredRight = True Then
                    ' Each right answer narrows the tunnel by 2 until the width drops below 30;
                    ' from 80 it goes 80, 78 and so on down to 28 and stays there.
                    If tunnelSizeY >= 30 Then
                        tunnelSizeY = tunnelSizeY - 2
                    End If
                    totalGameDone = totalGameDone + 1
                End If
                Timer1.Enabled = True
            Else
                tunnelLoop = tunnelLoop + 1
            End If
            '
        End If


    End Sub
    Private Sub startDrawing()
        Dim gameDrawHere As System.Drawing.Graphics
        Dim bitMap1 As Bitmap
        '
        bitMap1 = New Bitmap(gameArea.Width, gameArea.Height)
        '
        gameDrawHere = System.Drawing.Graphics.FromImage(bitMap1)
        '
        gameDrawHere.FillRectangle(Brushes.Black, New Rectangle(0, 0, gameArea.Width, gameArea.Height))
        '
        ' Set the start but negative that goes down!!!
        Call drawTunnel2(gameDrawHere)
        Call drawShip(gameDrawHere)
        Call drawStats(gameDrawHere)
        Call drawLastStop(gameDrawHere)
        gameDrawHere.Dispose()
        ' The previous frame's bitmap is disposed before it is replaced, so each frame's image
        ' memory is released.
        If gameArea.BackgroundImage IsNot Nothing Then gameArea.BackgroundImage.Dispose()
        gameArea.BackgroundImage = bitMap1
    End Sub
    Private Sub drawLastStop(ByRef DrawWhere As System.Drawing.Graphics)

        DrawWhere.DrawString("Good Luck Champ!", New Font("Monotype", 10, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(Color.FromArgb(255, 0, 0)), New Point((10), (530)))
        DrawWhere.DrawString("May the stars guide your way!", New Font("Monotype", 10, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(Color.FromArgb(255, 0, 0)), New Point((10), (550)))

    End Sub
    Private Sub frmTunnel_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim bColor As Drawing2D.LinearGradientBrush
        ' Fills the form behind gameArea with a gradient from light gray at the bottom to white at
        ' the top.
        bColor = New Drawing2D.LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), System.Drawing.Color.FromArgb(232, 232, 232), System.Drawing.Color.FromArgb(255, 255, 255))
        eventArgs.Graphics.FillRectangle(bColor, New Rectangle(Point.Empty, Size))
        bColor.Dispose()

    End Sub
End Class
