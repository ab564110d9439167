''' <summary>
''' Holds no state; its only constructor takes no arguments and does nothing.
''' </summary>
Public Class ObfuscationSettings

    Public Sub New()

    End Sub

End Class
