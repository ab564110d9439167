' Stand-in for the hidden-string tables (PLAN decision 4): the tables are not in the tree, so each
' accessor returns a placeholder token made from its number. It decodes nothing.
Public Class StringTable
    Public Shared Function Lookup(n As Integer) As String
        Return "[" & n & "]"
    End Function
End Class
