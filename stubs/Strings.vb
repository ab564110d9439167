' Stand-ins for the hidden-string tables: the tables are not in the tree, so each
' accessor returns a placeholder token made from its number. They decode nothing.
Public Class StringTable
    Public Shared Function Lookup(n As Integer) As String
        Return "[" & n & "]"
    End Function
End Class

Public Class c
    Public Shared Function ar(n As Integer) As String
        Return StringTable.Lookup(n)
    End Function
End Class

Public Class ProtectedStrings
    Public Shared Function Read(n As Integer) As String
        Return StringTable.Lookup(n)
    End Function
End Class
