' A ribbon-style button that draws itself by building a bitmap and assigning it as
' BackgroundImage, rather than painting in OnPaint. Setting Text, Font or Image, resizing, and
' each change of mouse state all call DrawButtonBackground. That method picks edge and centre
' artwork for the current mouseStatus and stretches the centre between the edges. It then centres
' the icon near the top and the caption along the bottom. The constructed flag keeps those calls
' inert until the constructor finishes, and the height is held to that of the left edge artwork.
Option Strict On

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms

<System.ComponentModel.DefaultEvent("Click")> _
    Public Class jcRibbonButton
    Inherits Control

    Public Sub New()

        InitializeComponent()

        If Me.Image Is Nothing Then

            Me.Image = createButtonImage()

        End If

        ' Drawing is suppressed until here, so the setters that run inside InitializeComponent
        ' render nothing; the call below produces the first real background.
        constructed = True
        Me._mouseOver = mouseStatus.up
        Call DrawButtonBackground()

    End Sub

#Region "Overrides"

    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As Font)
            MyBase.Font() = value
            Call DrawButtonBackground()
        End Set
    End Property

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "UIDesigner"

    Private Sub jcRibbonButton_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Height is locked to the edge artwork, so any height a caller or designer sets is
        ' overridden; changing Height here raises Resize again, which then finds the height
        ' already equal.
        Me.Height = leftEdge.Height

        Call DrawButtonBackground()

    End Sub


    Private Sub InitializeComponent()
        SuspendLayout()

        Name = "jcRibbonButtonn"

        MyClass.EnableDoubleBuffering()

        ResumeLayout(False)

        AutoSize = False
        Image = createButtonImage()
        BackColor = Color.Transparent
        ForeColor = Color.FromArgb(62, 104, 184)
        Font = New Font("Segoe UI", 8.25F, FontStyle.Bold, GraphicsUnit.Point)
        Height = leftEdge.Height
        Width = 50
        ResumeLayout(False)
    End Sub

    'Optimize button layout
    Public Sub EnableDoubleBuffering()

        ' SupportsTransparentBackColor, which only applies together with UserPaint, must be on
        ' before InitializeComponent assigns Color.Transparent to BackColor, because Windows Forms
        ' otherwise rejects a transparent back colour.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.UserPaint Or _
                 ControlStyles.DoubleBuffer, True)

        UpdateStyles()

    End Sub

    Public Property Image As Image

        Get
            Return customImage
        End Get
        Set(value As Image)
            customImage = value
            Call DrawButtonBackground()
        End Set

    End Property

    Public Enum mouseStatus

        up
        over
        down

    End Enum

#End Region

#Region "Variables"

    Private leftEdge As Image = CreateButtonLeft()
    ''' <summary>
    ''' Both edges start from the left artwork; the right edge is produced by mirroring it
    ''' horizontally when drawing.
    ''' </summary>
    Private rightEdge As Image = CreateButtonLeft()
    Private background As Image = CreateButtonCenter()
    Private scaleImages As Object
    Private customImage As Image
    ''' <summary>
    ''' Guards DrawButtonBackground so property setters called during construction do not render
    ''' before the control is ready.
    ''' </summary>
    Private constructed As Boolean = False

#End Region


#Region "Events"

    ''' <summary>
    ''' Current visual state; only the over and down states draw edge and centre artwork, and the up
    ''' state leaves them blank.
    ''' </summary>
    Private _mouseOver As mouseStatus

    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.EditorBrowsable(CType(-1, System.ComponentModel.EditorBrowsableState))> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text As String

        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)

            ' The caption is baked into the background bitmap, so the button must be redrawn
            ' whenever it changes.
            MyBase.Text = value
            Call DrawButtonBackground()

        End Set

    End Property

    Private Sub DrawButtonBackground()

        Try

            If constructed = True Then

                ' Set the rendering quality for this Graphics object.
                Dim button As Bitmap = New Bitmap(Me.Width, Me.Height)
                Dim graph As Graphics = Nothing
                graph = Graphics.FromImage(button)

                graph.InterpolationMode = InterpolationMode.NearestNeighbor
                graph.PixelOffsetMode = PixelOffsetMode.HighQuality
                graph.TextRenderingHint = TextRenderingHint.AntiAlias

                graph.SmoothingMode = SmoothingMode.HighQuality
                graph.PixelOffsetMode = PixelOffsetMode.HighQuality

                'generate background
                Dim oldLeft As Image = leftEdge
                Dim oldRight As Image = rightEdge
                Dim oldBackground As Image = background
                ' In the up state all three fields point at this one blank bitmap of the old
                ' edge's size, so only the icon and caption show and leftEdge.Height stays
                ' constant for the Resize handler.
                leftEdge = New Bitmap(oldLeft.Width, oldLeft.Height)
                rightEdge = leftEdge
                background = leftEdge

                'mouse over settings and background image
                If _mouseOver = mouseStatus.over Then

                    ' Only the blank placeholder is disposed here; the previous images are
                    ' released after drawing has finished.
                    leftEdge.Dispose()
                    leftEdge = CreateButtonLeft()
                    rightEdge = CreateButtonLeft()
                    background = CreateButtonCenter()
                    rightEdge.RotateFlip(RotateFlipType.RotateNoneFlipX)

                    'Mouse down variables and images
                ElseIf _mouseOver = mouseStatus.down Then

                    leftEdge.Dispose()
                    leftEdge = CreateLeftButtonDown()
                    rightEdge = CreateLeftButtonDown()
                    background = CreateButtonCenterDown()
                    rightEdge.RotateFlip(RotateFlipType.RotateNoneFlipX)

                End If

                'get our button images together

                graph.DrawImage(leftEdge, New Point(0, 0))
                graph.DrawImage(rightEdge, New Point(Me.Width - rightEdge.Width, 0))
                ' The centre fills the gap between the edges: for a 50 px wide button with an edge
                ' 3 px wide, the right edge lands at x 47 and the centre spans 44 px from x 3.
                graph.DrawImage(background, New Rectangle(leftEdge.Width, 0, Me.Width - (leftEdge.Width * 2), leftEdge.Height))

                If Me.Image Is Nothing Then

                    Me.Image = createButtonImage()

                End If

                ' The icon is centred horizontally 5 px below the top; for a 50 px button and a 32
                ' px icon, x is CInt(25 - 16) = 9.
                graph.DrawImage(Me.Image, New Rectangle(CInt(Me.Width / 2 - Me.Image.Width / 2), 5, Me.Image.Width, Me.Image.Height))

                Dim stringSize As SizeF = graph.MeasureString(MyBase.Text, Me.Font)

                Using textBrush As New SolidBrush(Me.ForeColor)
                    ' The caption is centred horizontally and its measured box sits flush with the
                    ' bottom edge.
                    graph.DrawString(MyBase.Text, Me.Font, textBrush, New Point(CInt(Me.Width / 2 - stringSize.Width / 2), CInt(Me.Height - stringSize.Height)))
                End Using
                graph.Dispose()

                oldLeft.Dispose()
                ' After an up-state render the old fields share a single bitmap, so these identity
                ' checks keep it from being disposed more than once.
                If oldRight IsNot oldLeft Then oldRight.Dispose()
                If oldBackground IsNot oldLeft AndAlso oldBackground IsNot oldRight Then oldBackground.Dispose()

                Dim oldImage As Image = Me.BackgroundImage
                Me.BackgroundImage = button
                ' The previous background is disposed only after the new one is assigned, so the
                ' control never holds a disposed image.
                If oldImage IsNot Nothing Then oldImage.Dispose()

            End If

        Catch ex As Exception

            ' Any drawing error is shown in a message box instead of being propagated to the
            ' caller.
            MsgBox(ex.Message)

        End Try

    End Sub

#End Region

#Region "Mouseover events "

    Private Sub GroupBoxMouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        ' Entering shows the over state only while the left button is held; otherwise the state
        ' stays as it was until the first mouse move.
        If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then

            _mouseOver = mouseStatus.over

        End If

        Call DrawButtonBackground()

    End Sub

    Private Sub GroupBoxMouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        ' Leaving always returns to the up state, whatever buttons are held.
        _mouseOver = mouseStatus.up
        Call DrawButtonBackground()

    End Sub

    ''' <summary>
    ''' This runs on MouseMove: with the left button held it shows the down state, otherwise the
    ''' over state, and redraws only when the state actually changes.
    ''' </summary>
    Private Sub GroupBoxMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then

            If _mouseOver <> mouseStatus.down Then

                _mouseOver = mouseStatus.down
                Call DrawButtonBackground()

            End If

        Else

            If _mouseOver <> mouseStatus.over Then

                _mouseOver = mouseStatus.over
                Call DrawButtonBackground()

            End If

        End If

    End Sub

#End Region

End Class
