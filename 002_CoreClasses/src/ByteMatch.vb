Friend NotInheritable Class ByteMatch

    ''' <summary>
    ''' True when b1 ends with the bytes of b2; the framing reader uses it to find the delimiter
    ''' after the length prefix.
    ''' </summary>
    Public Shared Function CompareBytesArr(ByVal b1() As Byte, ByVal b2() As Byte) As Boolean
        If b1.Length < b2.Length Then Return False
        For i As Integer = 1 To b2.Length
            If b1(b1.Length - i) <> b2(b2.Length - i) Then Return False
        Next
        Return True
    End Function

End Class
