' Draws a scrolling tile view of the maze around the player's map position (xJeff, yJeff) and
' moves that position with the arrow keys or mouse clicks. Load creates the shared mazeMap, loads
' its map and the tile images, places a fixed player picture at the centre of gameArea and draws
' the first view. Each move is checked against the map value of the target cell, which can block
' the move, ask a question, advance the level or reset the player. Clicks are turned into
' arrow-key moves from the offset between the pressed point and the player picture's centre.
Imports System.Drawing.Drawing2D

Partial Friend Class frmMaze
	Inherits System.Windows.Forms.Form

    Dim startX As Integer
    Dim startY As Integer
    Dim offScreenImage As Bitmap
    ''' <summary>
    ''' Indexed directly by map cell values; slots that loadPics does not fill stay Nothing, and
    ''' drawScreen draws pic(9) in their place.
    ''' </summary>
    Dim pic(99) As Bitmap
    Dim mapCells(,) As Short
    Dim correctForm As frmCorrect
    Dim selectedItem As Object
    Dim itemList As Collection
    Dim playerX As Short
    Dim playerY As Short
    Dim lastX As Integer
    Dim lastY As Integer
    Dim stepX As Integer
    Dim stepY As Integer
    ''' <summary>
    ''' totalScore holds finished levels and levelScore the current one; levelScore is zeroed on a
    ''' level advance or a loss, and showScore displays their sum.
    ''' </summary>
    Dim totalScore As Integer
    Dim levelScore As Integer
    Dim picPlayer As New System.Windows.Forms.PictureBox
    Dim moveCount As Integer
    Dim canMove As Boolean
    Dim hitPoint As Point
    ''' <summary>
    ''' Player position in map cells; drawScreen starts its view 12 cells left of and above it, so
    ''' the player sits near the view's centre.
    ''' </summary>
    Dim xJeff As Integer
    Dim yJeff As Integer
    Dim ms As String = "maze"

    Public Sub New()
        InitializeComponent()
        ' MouseDown fires before Click, so hitPoint already holds the current press when the Click
        ' handler reads it.
        AddHandler gameArea.MouseDown, AddressOf gameArea_MouseDown
    End Sub

	''' <summary>
	''' A missing file makes Image.FromFile throw, which stops frmMaze_Load before anything is
	''' drawn.
	''' </summary>
	Sub loadPics()
        pic(1) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "Free_Game_Ideas.jpg")
        pic(2) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "Mad_Gabz.jpg")
        pic(3) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "Help_Info.jpg")
        pic(4) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "Buy_Upgrade_Stuff.jpg")
        pic(5) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "Bars_PlayerInfo.jpg")
        pic(6) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "ExitToMidgardWall.jpg")

        pic(7) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WayToArmy1.jpg")
        pic(8) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "RoadcurveD-U.bmp")
        pic(9) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "RoadcurveD-L.bmp")
        pic(10) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "RoadcurveL-U.bmp")
        pic(11) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "RoadcurveR-U.bmp")
        pic(12) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "RoadcurveD-R.bmp")
        pic(13) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "FenceBrown.bmp")
        pic(14) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallBrickUp.jpg")
        pic(15) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallBrickDown.jpg")
        pic(16) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallBrickLeft.jpg")
        pic(17) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallBrickRight.jpg")
        pic(18) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothUp.jpg")
        pic(19) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothDown.jpg")
        pic(20) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothLeft.jpg")
        pic(21) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothRight.jpg")
        pic(22) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothCornerUR.bmp")
        pic(23) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothCornerUL.bmp")
        pic(24) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothCornerDR.bmp")
        pic(25) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "WallSmoothCornerDL.bmp")
        pic(26) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "DoorBrown.jpg")
        pic(27) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "fence.bmp")
        pic(99) = Image.FromFile(My.Application.Info.DirectoryPath & "/Res/" & "MinusSign.jpg")
	End Sub
    Sub drawScreen()
        Dim fWidth As Integer
        Dim fHeight As Integer

        Dim realX, realY, x, y As Integer
        Dim xx, yy As Integer
        Dim i, j As Integer


        fWidth = 24
        fHeight = 24

        realX = xJeff - 12 ' X - Radius
        realY = yJeff - 12

        ' Whole 24-pixel cells that fit; the loops run to realX + xx inclusive, so one extra,
        ' clipped column and row cover the remainder, e.g. a 300-pixel width gives xx = 12 and 13
        ' columns, the last starting at 288.
        xx = gameArea.Width \ fWidth
        yy = gameArea.Height \ fHeight

        x = 0
        y = 0

        ' The current background bitmap is reused as the drawing buffer, so after the first call
        ' the buffer keeps the size it was created with.
        Dim offScreen As Bitmap = gameArea.BackgroundImage
        If offScreen Is Nothing Then
            offScreen = New Bitmap(gameArea.Width, gameArea.Height)
        End If

        Dim g As Graphics = Graphics.FromImage(offScreen)

        ' Cleared to black first, so cells with negative map coordinates, which the loop skips,
        ' stay black.
        g.FillRectangle(Brushes.Black, 0, 0, offScreen.Width, offScreen.Height)

        Text = CStr(xJeff) & "; " & CStr(yJeff)

        g.SmoothingMode = SmoothingMode.HighQuality
        g.PixelOffsetMode = PixelOffsetMode.HighQuality

        For i = realX To realX + xx
            For j = realY To realY + yy
                ' Any exception from the map lookup, such as an index past the map's bounds, is
                ' caught and the cell gets the pic(9) tile instead.
                Try
                    If i > -1 And j > -1 Then

                        If pic(mazeMap.map(i, j)) IsNot Nothing Then
                            g.DrawImage(pic(mazeMap.map(i, j)), x * fWidth, y * fHeight, fWidth, fHeight)
                        Else
                            g.DrawImage(pic(9), x * fWidth, y * fHeight, fWidth, fHeight)
                        End If

                    End If
                Catch
                    g.DrawImage(pic(9), x * fWidth, y * fHeight, fWidth, fHeight)
                End Try
                ' x and y count screen cells; y restarts for every column because the outer loop
                ' walks columns.
                y = y + 1
            Next

            x = x + 1
            y = 0
        Next
        g.Dispose()
        GC.Collect()
        gameArea.BackgroundImage = offScreen
        gameArea.Invalidate()
        ' DoEvents lets the new view paint before a following MsgBox, as in the loss case of
        ' gameArea_KeyDown.
        Application.DoEvents()
        gameArea.SizeMode = PictureBoxSizeMode.Normal
    End Sub

    Private Sub skillPointsToSkills()
    End Sub
    ''' <summary>
    ''' Levels are zero-based: level 3 is the last one, and the label and message show level + 1.
    ''' Incrementing past 3 ends the game by closing the form.
    ''' </summary>
    Private Sub proceedLevel()
        totalScore = totalScore + levelScore
        levelScore = 0
        mazeMap.level = mazeMap.level + 1
        If mazeMap.level < 4 Then
            MsgBox("" & CStr(mazeMap.level + 1), MsgBoxStyle.OkOnly, String.Empty)
            lblLevel.Text = "" & CStr(mazeMap.level + 1)
            ' The start position is set before LoadMap so that the next draw shows the new map
            ' from its start.
            xJeff = 12
            yJeff = 12
            mazeMap.LoadMap()
        Else
            MsgBox("", MsgBoxStyle.OkOnly, String.Empty)
            Close()
        End If
    End Sub
    Private Sub showHelp()
        ' The help file is expected beside the executable, named from ms.
        Help.ShowHelp(Me, Application.StartupPath & "\" & ms & ".hlp", HelpNavigator.Topic, ms & ".hlp")
    End Sub
    Private Sub gameArea_KeyUp(ByRef KeyCode As Short)
        If KeyCode = 106 Then
            proceedLevel()
        End If
    End Sub
        
    Private Sub gameArea_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Saved so that a blocked move or a wrong answer can put the player back.
        Dim oldX As Integer = xJeff
        Dim oldY As Integer = yJeff

        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.Left
                xJeff = xJeff - 1
            Case System.Windows.Forms.Keys.Right
                xJeff = xJeff + 1
            Case System.Windows.Forms.Keys.Up
                yJeff = yJeff - 1
            Case System.Windows.Forms.Keys.Down
                yJeff = yJeff + 1
        End Select

        ' Runs for every key, so a key that is not an arrow redraws the view without moving.
        Select Case mazeMap.map(xJeff, yJeff)
            Case 9
                xJeff = oldX
                yJeff = oldY
            ' askAQuestion leaves its result in globalAskQuestionGotRightStorage; a right answer
            ' lets the move stand and scores 10 + level * 100, e.g. 210 on level 2.
            Case 25 ''  Ask a Question
                askAQuestion()
                If globalAskQuestionGotRightStorage = False Then
                    xJeff = oldX
                    yJeff = oldY
                Else
                    levelScore = levelScore + (10 + (mazeMap.level * 100))
                    showScore()
                    drawScreen()
                End If
            Case 26
                proceedLevel()
                drawScreen()
            ' The cell is drawn before the message so the player sees where they stepped; only
            ' levelScore is lost, and totalScore is kept.
            Case 10
                drawScreen()
                MsgBox("You have lost the game. You have to start again", MsgBoxStyle.OkOnly, String.Empty)
                xJeff = 12
                yJeff = 12
                drawScreen()
                levelScore = 0
                showScore()
            Case Else
                drawScreen()
        End Select
	End Sub
    ''' <summary>
    ''' The order matters: mazeMap must be loaded before drawScreen reads it, and loadPics must run
    ''' before drawPlayer, which reads pic(11).Size.
    ''' </summary>
    Private Sub frmMaze_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        translateLanguage(Me, Me.ToolTip1)
        mazeMap = New mapClass
        mazeMap.level = 0

        mazeMap.LoadMap()
        loadPics()
        ' KeyPreview sends arrow keys to the form's KeyDown handler even while a child control has
        ' focus.
        Me.KeyPreview = True

        xJeff = 12
        yJeff = 12

        canMove = True
        drawPlayer()
        drawScreen()

        My.Forms.frmViewAll.Hide()
    End Sub
    ''' <summary>
    ''' Handles gameArea.Click. w and h hold the distance when the press lies left of or above the
    ''' player's centre, and x1 and y1 when it lies right or below, so only one of each pair is
    ''' non-zero. The largest distance picks the direction; a tie matches no branch and moves
    ''' nothing. Example: centre (150,162) and press (100,170) give w = 50 and y1 = 8, so the move
    ''' is Left.
    ''' </summary>
    Private Sub Timer1_KeyDownTick(ByVal sender As Object, ByVal e As EventArgs) Handles gameArea.Click
        Dim x1 As Integer
        Dim y1 As Integer
        Dim x As Integer = picPlayer.Left + picPlayer.Width / 2
        Dim y As Integer = picPlayer.Top + picPlayer.Height / 2
        x1 = 0 : y1 = 0
        Dim h As Integer = 0
        Dim w As Integer = 0
        If hitPoint.X < x Then
            w = x - hitPoint.X
        Else
            x1 = hitPoint.X - x
        End If

        If hitPoint.Y < y Then
            h = y - hitPoint.Y
        Else
            y1 = hitPoint.Y - y
        End If

        If w > h And w > y1 Then '' Left
            gameArea_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Left))
        ElseIf x1 > h And x1 > y1 Then ''  Right
            gameArea_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Right))
        ElseIf h > x1 And h > w Then ''  back
            gameArea_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Up))
        ElseIf y1 > x1 And y1 > w Then '' ahead
            gameArea_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Down))
        End If
    End Sub
    Private Sub gameArea_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        hitPoint = e.Location
    End Sub
    Private Sub update()

    End Sub

    Private Sub showScore()
        lblScore.Text = totalScore + levelScore
    End Sub

    ''' <summary>
    ''' The picture never moves. It is centred horizontally with its top edge at the vertical
    ''' midpoint, and it is added to gameArea so it draws over the tile background.
    ''' </summary>
    Sub drawPlayer()
        picPlayer.BackColor = Color.Transparent
        picPlayer.Image = pic(11)
        picPlayer.Size = pic(11).Size
        picPlayer.Left = (gameArea.Width / 2) - (picPlayer.Width / 2)
        picPlayer.Top = (gameArea.Height / 2)
        gameArea.Controls.Add(picPlayer)
    End Sub

    ''' <summary>
    ''' Runs the click direction logic once more for the same press point.
    ''' </summary>
    Private Sub gameArea_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gameArea.DoubleClick
        Timer1_KeyDownTick(eventSender, eventArgs)
    End Sub

End Class
