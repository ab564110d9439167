''' <summary>
''' Empty public class with no members, fields or behaviour.
''' </summary>
Public Class ObfuscationSettings

End Class
