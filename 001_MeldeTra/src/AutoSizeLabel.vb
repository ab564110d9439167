' A label that picks its own font size so that its text, wrapped to the control's width, fits
' inside the control's height. Any change to the text, size, font or one of the three size limits
' runs OnTextChanged. That method steps the font size up from the minimum and keeps the largest
' size whose measured height still fits, then applies it. Applying the font re-enters
' OnTextChanged through OnFontChanged, and that pass finds the same size and sets nothing.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing

Public Partial Class AutoSizeLabel

    Private miMinimumFontSize As Integer = 11
    Private miFontSizeStep As Integer = 1
    Private miMaximumFontSize As Integer = 100

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        MyClass.New()

        If container IsNot Nothing Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <DescriptionAttribute("Minimum font size for automatically sizing the text."), DefaultValueAttribute(11), CategoryAttribute("Appearance")> _
    Public Property MinimumFontSize() As Integer
        Get
            Return miMinimumFontSize
        End Get
        Set(ByVal value As Integer)
            ' Passing Nothing to OnTextChanged reruns the fitting at once with the new limit; the
            ' other two limit setters do the same.
            miMinimumFontSize = value
            OnTextChanged(Nothing)
        End Set
    End Property

    <DescriptionAttribute("How much to change each font attempt by when automatically sizing the text."), CategoryAttribute("Appearance"), DefaultValueAttribute(1)> _
    Public Property FontSizeStep() As Integer
        Get
            Return miFontSizeStep
        End Get
        Set(ByVal value As Integer)
            miFontSizeStep = value
            OnTextChanged(Nothing)
        End Set
    End Property

    <DefaultValueAttribute(100), DescriptionAttribute("Maximum font size for automatically sizing the text."), CategoryAttribute("Appearance")> _
    Public Property MaximumFontSize() As Integer
        Get
            Return miMaximumFontSize
        End Get
        Set(ByVal value As Integer)
            miMaximumFontSize = value
            OnTextChanged(Nothing)
        End Set
    End Property

    <DescriptionAttribute("AutoSize is disallowed on AutoSizeLabel."), DefaultValueAttribute(False)> _
    Public Overrides Property AutoSize() As Boolean
        Get
            ' AutoSize always reads False, so the base label never resizes the control to its
            ' text. The control's current size stays the bound that the font is fitted into.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Disallow setting of AutoSize; AutoSizeLabel is always sizing it's own text!
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)

        ' Size the font based on the caption!
        If Me.Text.Length > 0 Then
            ' The minimum is the fallback and is used without being measured, even if text at that
            ' size already overflows.
            Dim miFontSize As Integer = Me.MinimumFontSize
            Dim g As Graphics = CreateGraphics()
            Try
                ' Example: with minimum 11, step 1 and maximum 100, sizes 12, 13 and so on are
                ' tried; if 14 is too tall, the result is 13. If the minimum plus the step exceeds
                ' the maximum, no size is tried and the minimum stays.
                For i As Integer = Me.MinimumFontSize + Me.FontSizeStep To Me.MaximumFontSize Step Me.FontSizeStep
                    Using fnt As New Font(Me.Font.FontFamily, i)
                        ' Measure the height based on the width of this label (width is fixed, height is not)
                        If g.MeasureString(Text, fnt, Me.Width).Height > Me.Size.Height Then
                            Exit For
                        Else
                            miFontSize = i
                        End If
                    End Using
                Next
            Finally
                ' The Graphics object is released in Finally, so it is freed even when measuring
                ' throws.
                If g IsNot Nothing Then
                    g.Dispose()
                End If
            End Try
            ' Set the calcualted font size! (Mono raises FontChanged even for an equal font, so only a new size is set.)
            If Me.Font.Size <> miFontSize Then Me.Font = New Font(Me.Font.FontFamily, CSng(miFontSize))
        End If
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' A new width changes the wrapping and a new height changes the bound, so the fit is
        ' recomputed.
        OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As System.EventArgs)
        MyBase.OnFontChanged(e)
        ' Font was changed, recalculate text size!
        OnTextChanged(e)
    End Sub
End Class
