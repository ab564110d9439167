' A user control that pairs an inner radio button (rbButton) with a label (lblText) sized to wrap
' its text to the control's width, and that acts as its own group: checking one instance unchecks
' every other WrappingRadioButton under the same parent. Clicks on the control, the label or the
' button all set Checked, which raises CheckedChanged. Arrow keys move the check and focus to the
' sibling just above or below, ordered by Top. Resizing keeps the control as tall as the label and
' places the button at the top, middle or bottom according to RadioLocation.
<System.ComponentModel.DefaultEvent("CheckedChanged"), System.ComponentModel.DefaultProperty("Text")> _
Partial Public Class WrappingRadioButton

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Event KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Private _UseVisualStyleBackColor As Boolean
    ''' <summary>
    ''' Starts as Middle, matching the DefaultValue declared on RadioLocation, so the designer does
    ''' not serialize the default.
    ''' </summary>
    Private _RadioLocation As RadioLocationOptions = RadioLocationOptions.Middle
    Public Event CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Protected Overrides Function IsInputKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Enter is reported as an input key, so it reaches this control instead of being handled
        ' by the form first.
        If keyData = System.Windows.Forms.Keys.Enter Then
            Return True
        End If
        Return MyBase.IsInputKey(keyData)

    End Function

    Public Property UseVisualStyleBackColor() As Boolean
        Get
            Return _UseVisualStyleBackColor
        End Get
        Set(ByVal value As Boolean)
            _UseVisualStyleBackColor = value
        End Set
    End Property

    Private Sub WrappingRadioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Checked = True
    End Sub

    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = System.Windows.Forms.Keys.Up Or keyData = System.Windows.Forms.Keys.Down Or keyData = System.Windows.Forms.Keys.Left Or keyData = System.Windows.Forms.Keys.Right Then
            ' Siblings are matched by exact type, so subclasses of WrappingRadioButton are left
            ' out; Me.Parent must not be Nothing here.
            Dim unsortedRadios As New List(Of WrappingRadioButton)
            Dim radiosByTop As New List(Of WrappingRadioButton)
            Dim topmost As WrappingRadioButton
            Dim index As Integer
            For Each cont As Control In Me.Parent.Controls
                If cont.GetType Is GetType(WrappingRadioButton) Then
                    unsortedRadios.Add(CType(cont, WrappingRadioButton))
                End If
            Next
            ' Selection sort by Top: the strict comparison keeps the earlier control in Controls
            ' order when two share a Top. Example: Tops 40, 10, 25 sort to 10, 25, 40; if Me is at
            ' 25, index becomes 1 and Up checks the one at 10.
            While unsortedRadios.Count
                topmost = unsortedRadios(0)
                For i As Integer = 0 To unsortedRadios.Count - 1
                    If topmost.Top > unsortedRadios(i).Top Then
                        topmost = unsortedRadios(i)
                    End If
                Next
                radiosByTop.Add(topmost)
                If Me Is topmost Then
                    index = radiosByTop.Count - 1
                End If
                unsortedRadios.Remove(topmost)
            End While

            ' Left acts like Up, and Right like Down. At either end of the list nothing changes,
            ' because the list does not wrap around.
            If keyData = System.Windows.Forms.Keys.Up Or keyData = System.Windows.Forms.Keys.Left Then
                If index > 0 Then
                    radiosByTop(index - 1).Checked = True
                    radiosByTop(index - 1).Focus()
                End If
            Else
                If index < (radiosByTop.Count - 1) Then
                    radiosByTop(index + 1).Checked = True
                    radiosByTop(index + 1).Focus()
                End If
            End If
        End If
        ' Runs for every key, arrows included; any exception from building the arguments or from a
        ' handler is discarded, so base processing still happens.
        Try
            RaiseEvent KeyPress(Me, New System.Windows.Forms.KeyPressEventArgs(Chr(keyData)))
        Catch ex As Exception
        End Try
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub UserControl1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Height = lblText.Height
        ' The label's width is pinned to the space right of its Left while a zero height leaves
        ' its height free, so longer text grows the label downward.
        lblText.MaximumSize = New System.Drawing.Size(Me.Width - lblText.Left, 0)
        lblText.MinimumSize = New System.Drawing.Size(Me.Width - lblText.Left, 0)
        Dim tmp As Integer
        Select Case _RadioLocation
            Case RadioLocationOptions.Top
                rbButton.Location = New Point(0, 0)
            Case RadioLocationOptions.Middle
                ' The division yields a Double, which is rounded when stored in the Integer: a
                ' height of 40 and a button of 17 give 20 - 8.5 = 11.5, stored as 12.
                tmp = (Me.Height / 2) - (rbButton.Height / 2)
                rbButton.Location = New Point(0, tmp)
            Case RadioLocationOptions.Bottom
                rbButton.Location = New Point(0, Me.Height - rbButton.Height)
        End Select
    End Sub

    Private Sub lblText_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblText.Resize
        ' Follows label growth; changing Height raises Resize again, which re-places the button.
        If Not Me.Height = lblText.Height Then
            Me.Height = lblText.Height
        End If
    End Sub

    <System.ComponentModel.Browsable(True), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return lblText.Text
        End Get
        Set(ByVal Value As String)
            lblText.Text = Value
        End Set
    End Property

    Enum RadioLocationOptions
        Top
        Middle
        Bottom
    End Enum

    <System.ComponentModel.DefaultValue(RadioLocationOptions.Middle)> _
    Public Property RadioLocation() As RadioLocationOptions
        Get
            Return _RadioLocation
        End Get
        Set(ByVal value As RadioLocationOptions)
            _RadioLocation = value
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return rbButton.Checked
        End Get
        Set(ByVal value As Boolean)
            rbButton.Checked = value
            ' Only a True value clears siblings, and clearing sets False, so the loop never
            ' recurses further.
            If rbButton.Checked AndAlso Not Me.Parent Is Nothing Then
                For Each ctrl In Me.Parent.Controls
                    If ctrl.GetType Is Me.GetType Then
                        If Not ctrl Is Me Then
                            CType(ctrl, WrappingRadioButton).Checked = False
                        End If
                    End If
                Next
            End If
            ' Raised on every assignment, even when the value is unchanged, and also on each
            ' sibling set to False above.
            RaiseEvent CheckedChanged(Me, New EventArgs)
        End Set
    End Property

    Private Sub lblText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblText.Click
        Me.Checked = True
    End Sub

    Private Sub rbButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbButton.Click
        Me.Checked = True
    End Sub

    Private Sub rbButton_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rbButton.KeyPress
        ' Application.DoEvents processes pending window messages before the key press finishes.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub rbButton_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbButton.KeyDown
        ' Forwards the inner button's KeyDown so handlers attached to this control's KeyDown see
        ' it.
        Me.OnKeyDown(e)
    End Sub

    Private Sub WrappingRadioButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the child controls present at Load are hooked; controls added later do not get
        ' global_click.
        For Each c As Control In Me.Controls
            AddHandler c.Click, AddressOf global_click
        Next
    End Sub

    Private Sub global_click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Moving focus to the inner button after any child click keeps keyboard input routed
        ' through this control's key processing.
        rbButton.Focus()
    End Sub

End Class
