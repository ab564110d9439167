Imports System.Drawing.Drawing2D

''' <summary>
''' A TabPage class which paints a vertical gradient from the bottom edge to the top edge.
''' </summary>
Public Class GradientTabPage
    Inherits TabPage
    Private _GradientBrush As LinearGradientBrush


    Public Sub New()
        MyBase.New()
        Call InitializeComponent()
        ' Built once here because no Resize may arrive before the first paint.
        Call InitBrush(Me, EventArgs.Empty)
    End Sub

    Protected Overrides  Sub OnPaintBackground(e As PaintEventArgs)
        If Not (_GradientBrush Is Nothing) Then
            e.Graphics.FillRectangle(_GradientBrush, e.ClipRectangle)
        End If
    End Sub

    ''' <summary>
    ''' Creates the brush used to draw the tabpage's background.
    ''' </summary>
    Private Sub InitBrush(sender As Object, e As EventArgs) Handles MyBase.Resize
        If Not (_GradientBrush Is Nothing) Then
            _GradientBrush.Dispose()
            _GradientBrush = Nothing
        End If
        ' A zero height would put both gradient points in the same place; the brush then stays
        ' Nothing and painting skips the background.
        If Not Me.Width = 0 And Not Me.Height = 0 Then
            _GradientBrush = New LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        End If
    End Sub

End Class
