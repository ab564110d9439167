''' <summary>
''' Holds a missile's position, status code and a private tag object.
''' </summary>
Class missileClass
    Public X As Short, Y As Short, status As Short
    Private tag As Object
End Class
