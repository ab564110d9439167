' Stand-in for the hidden-string table behind Strings.am(n): the table is not in
' the tree, so am returns a placeholder token made from its number. It decodes nothing.
Partial Friend Module Strings

    Friend Function am(ByVal n As Integer) As String
        Return "[" & n & "]"
    End Function

End Module
