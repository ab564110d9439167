' Stand-in for the third-party Glass.GlassButton control (not served): a plain Button with the
' GlowColor property the designers set.
Namespace Glass
    Public Class GlassButton
        Inherits Button

        Public Property GlowColor As Color = Color.White
    End Class
End Namespace
