' A container for ribbon groups that paints a framed strip with its caption along the bottom edge.
' It highlights while the pointer is over the box or any child control. DrawGroupBox builds a
' fresh bitmap from left, centre and mirrored right strip images, picking the hover variants when
' asked, and swaps it in as BackgroundImage. lastMouseOver records the hover state, so redraws
' caused by Text, Font, ForeColor or resizing keep the current look, while the height is held at
' groupBoxHeight.
Imports System.Design
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Design

''' <summary>
''' ParentControlDesigner lets child controls be dropped into the group box at design time.
''' </summary>
<System.ComponentModel.Designer("System.Windows.Forms.Design.ParentControlDesigner,System.Design", GetType(System.ComponentModel.Design.IDesigner))> _
    Public Class jcRibbonGroupBox
    Inherits Control

    ''' <summary>
    ''' Remembered hover state, passed to every redraw triggered by property changes or resizing so
    ''' the highlight is kept.
    ''' </summary>
    Private lastMouseOver As Boolean

    Public Sub New()

        MyClass.lastMouseOver = False
        InitializeComponent()
        Me.Height = groupBoxHeight
        ' A transparent BackColor is accepted because EnableDoubleBuffering turned on
        ' SupportsTransparentBackColor during InitializeComponent.
        Me.BackColor = Color.Transparent

    End Sub

#Region "UI Designer"

    Private Sub InitializeComponent()

        SuspendLayout()
        EnableDoubleBuffering()
        Name = "jcRibbonGroupBox"
        ResumeLayout(False)

        Me.Size = New Size(100, 100)

        'handle resizing
        Call DrawGroupBox(MyClass.lastMouseOver)

    End Sub

    'disable flicker
    Public Sub EnableDoubleBuffering()

        SetStyle(ControlStyles.SupportsTransparentBackColor Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.UserPaint Or _
                 ControlStyles.DoubleBuffer, True)

        UpdateStyles()

    End Sub

    Public Overrides Property Font As Font

        Get
            Return MyBase.Font
        End Get
        Set(value As Font)

            MyBase.Font = value
            Call DrawGroupBox(MyClass.lastMouseOver)

        End Set

    End Property

    Public Overrides Property ForeColor As Color

        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Color)

            MyBase.ForeColor = value
            Call DrawGroupBox(MyClass.lastMouseOver)

        End Set

    End Property

#End Region

#Region "Overrides"

    Private Sub jcRibbonGroupBox_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Height is pinned to groupBoxHeight whatever size is requested; only the width follows
        ' the caller.
        Me.Height = groupBoxHeight
        Call DrawGroupBox(MyClass.lastMouseOver)

    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.EditorBrowsable(CType(-1, System.ComponentModel.EditorBrowsableState))> _
    Public Overrides Property Text As String

        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)

            MyBase.Text = value
            Call DrawGroupBox(MyClass.lastMouseOver)

        End Set
    End Property

    'Draw the Background Image
    Private Sub DrawGroupBox(ByVal MouseOver As Boolean)

        'mouse over settings and background image
        Dim newImage As Bitmap = New Bitmap(Me.Width, Me.Height)
        Dim graph As Graphics = Graphics.FromImage(newImage)
        graph.InterpolationMode = InterpolationMode.NearestNeighbor
        graph.PixelOffsetMode = PixelOffsetMode.Half

        Dim leftStrip As Image = CreateGroupBoxLeftStrip()
        Dim rightStrip As Image = CreateGroupBoxLeftStrip()
        Dim backgroundStrip As Image = CreateGroupBoxStrip()

        'if it is moused over, change the images accordingly
        If MouseOver = True Then

            ' The normal strips are released before the hover variants replace them, so only one
            ' set stays alive.
            leftStrip.Dispose()
            rightStrip.Dispose()
            backgroundStrip.Dispose()
            leftStrip = CreateGroupBoxLeftStripOver()
            rightStrip = CreateGroupBoxLeftStripOver()
            backgroundStrip = CreateGroupBoxStripOver()

        End If

        'draw the fragments onto the bitmap
        graph.DrawImage(leftStrip, New Point(0, 0))
        ' The right strip is the left artwork mirrored, drawn flush with the right edge.
        rightStrip.RotateFlip(RotateFlipType.RotateNoneFlipX)
        graph.DrawImage(rightStrip, New Point(Me.Width - rightStrip.Width, 0))
        ' The centre's position and height come from a fresh normal left strip, not from
        ' leftStrip, even when the hover variants are drawn.
        Dim edgeStrip As Image = CreateGroupBoxLeftStrip()
        graph.DrawImage(backgroundStrip, New Rectangle(edgeStrip.Width, 0, Me.Width - (edgeStrip.Width * 2), edgeStrip.Height))
        edgeStrip.Dispose()
        leftStrip.Dispose()
        rightStrip.Dispose()
        backgroundStrip.Dispose()
        Dim stringSize As SizeF = graph.MeasureString(MyBase.Text, Me.Font)

        Dim textBrush As New SolidBrush(Me.ForeColor)
        ' The caption is centred horizontally with the bottom of its measured box on the bottom
        ' edge.
        graph.DrawString(MyBase.Text, Me.Font, textBrush, New Point(Me.Width / 2 - stringSize.Width / 2, Me.Height - stringSize.Height))
        textBrush.Dispose()
        graph.Dispose()
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = newImage
        ' The old background is disposed only after the new bitmap is assigned.
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    'This sub adds the mouse over handling to all of the controls within this group, as well.
    Private Sub ControlAddedEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded

        ' Because children forward their enter and leave events here, moving the pointer from the
        ' box onto a child fires a leave then an enter, so the highlight stays on.
        AddHandler e.Control.MouseEnter, AddressOf GroupBoxMouseEnter
        AddHandler e.Control.MouseLeave, AddressOf GroupBoxMouseLeave

    End Sub

#End Region

#Region "Mouseover events for our Group Box"

    Private Sub GroupBoxMouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter

        MyClass.lastMouseOver = True
        Call MyClass.DrawGroupBox(True)

    End Sub


    Private Sub GroupBoxMouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave

        MyClass.lastMouseOver = False
        Call MyClass.DrawGroupBox(False)

    End Sub

#End Region

End Class
