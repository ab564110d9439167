' Shows a titled message dialog whose controls are translated and whose message text gets
' right-to-left layout when it needs it. The title is colored by whether it matches the translated
' error or question heading. On resize, the labels are stretched to fit the form. Enter or the
' close button closes the form, and the background is painted as a vertical gray-to-white
' gradient.
Option Strict Off
Option Explicit On
Imports CoreClasses
Friend Class frmCorrect
    Inherits System.Windows.Forms.Form

    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Sub New(ByVal title As String, ByVal content As String)
        MyBase.New()
        InitializeComponent()
        lblTitle.Text = title
        translateLanguage(Me, Me.ToolTip1)
        lblQuestion.Text = content
        Me.Text = title
        If (IsStringRTL(lblQuestion.Text)) Then
            lblQuestion.RightToLeft = Windows.Forms.RightToLeft.Yes
        Else
            lblQuestion.RightToLeft = Windows.Forms.RightToLeft.No
        End If
        ' Both headings are matched against the translated text, so a localized title still gets
        ' its color. The OLE colors are red, green, or the system text color.
        If (UCase(title).Trim = findBestTranslation("PROGRAM ERROR", Nothing).Trim Or lblTitle.Text = findBestTranslation("PROGRAM ERROR", Nothing).Trim) Then
            lblTitle.ForeColor = Drawing.ColorTranslator.FromOle(&HFF)
        ElseIf (UCase(title).Trim = findBestTranslation("MF/SR QUESTION", Nothing).Trim) Then
            lblTitle.ForeColor = Drawing.ColorTranslator.FromOle(&HC000)
        Else
            lblTitle.ForeColor = Drawing.ColorTranslator.FromOle(&H80000012)
        End If
    End Sub

    Private Sub frmCorrect_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        API.adjustWindowSize(Me, frmStudy)
    End Sub
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub frmCorrect_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles btnClose.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter on the close button closes the form, just as a click would.
        If KeyAscii = Keys.Return Then
            cmdClose_Click(btnClose, New System.EventArgs())
        End If
        ' A zero character is swallowed so it has no further effect.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub frmCorrect_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If eventArgs.KeyChar = ChrW(Keys.Return) Then
            cmdClose_Click(eventSender, New System.EventArgs())
        End If
    End Sub
    Private Sub frmCorrect_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' If any sizing step fails, the rest is skipped.
        On Error GoTo L0
        lblTitle.Font = programFont
        lblQuestion.Font = programFont
        lblQuestion.Font = programFont
        lblTitle.Font = programFont
        ' Sizes are scaled by 15 before they are compared, so 3000 means a minimum width of 200
        ' pixels.
        If 15 * Me.Width < 3000 Then
            Me.Width = 200
        End If
        If 15 * Me.Height < 15 * 200 Then
            Me.Height = 233
        End If
        ' This leaves a margin of about 27 pixels. For example, a width of 300 gives 300 - 26.7,
        ' stored as 273.
        lblTitle.Width = 1 / 15 * (15 * Me.Width - 400)
        lblQuestion.Width = 1 / 15 * (15 * Me.Width - 400)
        ' About 127 pixels are kept for the title and button. The minimum height of 233 gives a
        ' message height of 106.
        lblQuestion.Height = 1 / 15 * (15 * Me.Height - 1900)
L0:
    End Sub
    Private Sub lblQuestion_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblQuestion.TextChanged
        Try
            fixRTL(lblQuestion)
        Catch
        End Try
    End Sub
    Private Sub lblTitle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTitle.Click
        fixRTL(lblTitle)
    End Sub
    Private Sub frmCorrect_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The gradient runs from light gray at the bottom to white at the top, and the brush is
        ' disposed once the fill is done.
        Dim g As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), System.Drawing.Color.FromArgb(232, 232, 232), System.Drawing.Color.FromArgb(255, 255, 255))
        eventArgs.Graphics.FillRectangle(g, New Rectangle(Point.Empty, Me.Size))
        g.Dispose()
    End Sub

End Class
