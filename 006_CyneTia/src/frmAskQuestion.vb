''' <summary>
''' Modal question dialog: the caller builds it with a question, title and caption, shows it, and
''' reads Answer once DialogResult is OK. Question text passes through dirtyString and then
''' convertToQuestion before display, and text changes on the title, question and answer box each go
''' through fixRTL. Clicking the close button, or pressing Enter in the answer box or on that
''' button, copies the typed text into Answer and sets DialogResult to OK. Resize lays out the
''' controls from the form size, and the exit button closes every open form of the application.
''' </summary>
Friend Class frmAskQuestion
  Inherits Form

  Private WantToExit As Boolean
  ''' <summary>
  ''' Stays empty unless btnClose_Click runs, so a dialog closed any other way reports an empty
  ''' Answer.
  ''' </summary>
  Private _Answer As String = String.Empty
  Private _AllowExit As Boolean

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()

    ' 이 호출은 디자이너에 필요합니다.
    InitializeComponent()

    ' InitializeComponent() 호출 뒤에 초기화 코드를 추가합니다.
    AllowExit = False
  End Sub
#Region "Constructor"
  Public Sub New(ByRef dirtyQuestion As String, Optional ByRef sqlTitle As String = Nothing, Optional ByRef sqlText As String = Nothing, Optional ByRef sqlAllowExit As Boolean = Nothing)
    ' Chaining to the parameterless constructor runs InitializeComponent first, so the controls
    ' exist before they are translated and filled.
    Me.New()

    translateLanguage(Me, ToolTip1)
    ' Assigning the label directly skips the Question setter's RightToLeft check; only
    ' lblQuestion_TextChanged reacts to this text.
    lblQuestion.Text = convertToQuestion(dirtyString(dirtyQuestion))
    lblTitle.Text = sqlTitle
    Me.Text = sqlText
    ' When sqlAllowExit is omitted, its default of Nothing becomes False.
    AllowExit = sqlAllowExit
  End Sub
#End Region
#Region "Properties"
  Public Property Question() As String
    Get
      Return lblQuestion.Text
    End Get
    Set(ByVal Value As String)
      lblQuestion.Text = convertToQuestion(dirtyString(Value))
      ' RightToLeft is chosen from the converted text, not from the raw value passed in.
      If IsStringRTL(lblQuestion.Text) Then
        lblQuestion.RightToLeft = RightToLeft.Yes
      Else
        lblQuestion.RightToLeft = RightToLeft.No
      End If
    End Set
  End Property
  Public Property Title() As String
    Get
      Return lblTitle.Text
    End Get
    Set(ByVal Value As String)
      lblTitle.Text = Value
    End Set
  End Property
  Public ReadOnly Property Answer() As String
    Get
      Return _Answer
    End Get
  End Property
  Public Property AllowExit() As Boolean
    Get
      Return _AllowExit
    End Get
    Set(ByVal value As Boolean)
      _AllowExit = value
    End Set
  End Property
#End Region

#Region "Controls"
  Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
    _Answer = txtAnswer.Text
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub btnClose_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles btnClose.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    ' Enter is handled exactly like clicking the button.
    If KeyAscii = System.Windows.Forms.Keys.Return Then btnClose_Click(btnClose, New System.EventArgs())
    If KeyAscii = 0 Then
      eventArgs.Handled = True
    End If
  End Sub

  Private Sub btnExitCyneTia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExitCyneTia.Click
    WantToExit = True
    Dim form As Form
    ' ToList takes a snapshot first, because each Close removes a form from OpenForms while the
    ' loop runs.
    For Each form In My.Application.OpenForms.Cast(Of Form)().ToList()
      form.Close()
    Next form
  End Sub

  Private Sub frmAskQuestion_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
    ' The answer box gets focus every time the dialog is activated again, not only when it first
    ' opens.
    txtAnswer.Focus()
  End Sub

  Private Sub frmAskQuestion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
    ' Maximizing fills only the primary screen's working area.
    MaximizedBounds = New Rectangle(0, 0, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
    CoreClasses.API.adjustWindowSize(Me, frmStudy)
    lblQuestion.Font = programFont
    txtAnswer.Font = programFont
    lblQuestion.Font = programFont
    txtAnswer.Font = programFont
  End Sub
  Private Sub frmAskQuestion_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    ' The brush blends from light grey at the bottom edge to white at the top; it is disposed
    ' after each paint.
    Dim background As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
    eventArgs.Graphics.FillRectangle(background, New Rectangle(Point.Empty, Me.Size))
    background.Dispose()
  End Sub

  Private Sub frmAskQuestion_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
    ' Any layout error ends the handler quietly, leaving the remaining controls where they were.
    On Error GoTo errorhandler
    lblQuestion.Font = programFont ' adjust here because it could be turned off

    ' Sizes below 5000 when multiplied by 15 snap back: a width of 333 gives 4995, so widths under
    ' 334 are reset to 333.
    If 15 * Me.Width < 5000 Then Me.Width = 333
    If 15 * Me.Height < 5000 Then Me.Height = 367


    ' With Width 600, the title and question widths become (9000 - 400) / 15, about 573.
    lblTitle.Width = 1 / 15 * (15 * Me.Width - 400)
    lblQuestion.Width = 1 / 15 * (15 * Me.Width - 400)
    lblQuestion.Height = (15 * Me.Height / 2 - 1300) / 15

    ' With Width 600, the button sits at |9000 - 1300| / 15, about 513, and Abs keeps it
    ' non-negative on small forms.
    btnClose.Left = 1 / 15 * Math.Abs((15 * Me.Width - 1300))
    btnClose.Top = 1 / 15 * Math.Abs((15 * Me.Height - 1250))

    lblEnter.Top = 1 / 15 * (15 * Me.Height - 750)

    ' This uses the lblQuestion.Height computed just above, so that assignment must stay before
    ' this one.
    txtAnswer.Top = 1 / 15 * ((((((15 * Me.Height) - (15 * lblQuestion.Top)) - 15 * lblQuestion.Height)) - 1000))

    txtAnswer.Width = 1 / 15 * (15 * Me.Width - 350)
    txtAnswer.Height = (15 * Me.Height / 2 - 1100) / 15
    Exit Sub
errorhandler:
    Exit Sub
  End Sub

  Private Sub lblEnter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEnter.Click

  End Sub
#End Region

  Private Sub SetForeColor()
    On Error GoTo errorhandler
    ' Title values "V" and "O", then "-" and "/", pick the two fixed colours; anything else takes
    ' the last one.
    If UCase(lblTitle.Text) = "V" Or lblTitle.Text = "O" Then
      lblTitle.ForeColor = ColorTranslator.FromOle(&HFF)
    ElseIf UCase(Me.Text) = "X" Or lblTitle.Text = "-" Or lblTitle.Text = "/" Then
      lblTitle.ForeColor = ColorTranslator.FromOle(&HC000)
    Else
      lblTitle.ForeColor = ColorTranslator.FromOle(&H80000012)
    End If
    Exit Sub
errorhandler:
    Exit Sub
  End Sub

  Private Sub txtAnswer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnswer.TextChanged
    fixRTL(txtAnswer)
  End Sub
  Private Sub txtAnswer_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAnswer.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    If KeyAscii = System.Windows.Forms.Keys.Return Then btnClose_Click(btnClose, New System.EventArgs())
    If KeyAscii = 0 Then
      eventArgs.Handled = True
    End If
  End Sub

  Private Sub lblTitle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTitle.Click
  End Sub
  Private Sub lblTitle_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTitle.TextChanged
    fixRTL(lblTitle)
  End Sub

  Private Sub lblQuestion_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblQuestion.TextChanged
    fixRTL(lblQuestion)
  End Sub

  Private Sub btnHint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHint.Click
    ' The hint is looked up by currentPos and shown in a plain OK message box.
    MsgBox(getHint(currentPos), MsgBoxStyle.OkOnly, "Hint...")
  End Sub
End Class
