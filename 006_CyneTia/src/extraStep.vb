Imports MeldeTra

Public Class extraStep
    Public images As New List(Of metaImage)
    Public text As String
    Public hint As String
    ''' <summary>
    ''' images always starts empty; hint defaults to an empty string.
    ''' </summary>
    Public Sub New(text As String, extraType As extraType, Optional hint As String = "")
        Me.text = text
        Me.hint = hint
        Me.extraType = extraType
    End Sub
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Fills this object's own list with cp's image entries, so later adds or removals on either
    ''' list stay separate.
    ''' </summary>
    Public Sub New(cp As extraStep)
        images.AddRange(cp.images)
        text = cp.text
        hint = cp.hint
        extraType = cp.extraType
    End Sub
    Public extraType As extraType
End Class
