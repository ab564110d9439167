Imports System.Text

Public Class clsRC4
    ''' <summary>
    ''' Maps one character to its Windows-1252 byte value, from 0 to 255.
    ''' </summary>
    Private Shared Function CharToCode(ByVal value As Char) As Integer
        Dim code As Integer = Encoding.GetEncoding(1252).GetBytes(CStr(value) & String.Empty)(0)
        Return code
    End Function

    ''' <summary>
    ''' Inverse of CharToCode for one byte; CByte throws OverflowException when value is outside 0
    ''' to 255.
    ''' </summary>
    Private Shared Function CodeToChar(ByVal value As Integer) As Char
        Dim bytes As Byte() = New Byte(0) {}
        bytes(0) = CByte(value)
        Dim result As Char = Encoding.GetEncoding(1252).GetString(bytes)(0)
        Return result
    End Function

    Private Function HexToString(ByVal unused As String, ByVal hex As String) As String
        Dim hexLength As Integer = hex.Length
        ' Rounds up for odd lengths: "abc" gives 3 \ 2 + 3 Mod 2 = 2 bytes.
        Dim byteCount As Integer = hexLength \ 2 + hexLength Mod 2
        Dim position As Integer
        Dim index As Integer
        Dim result As String
        Dim bytes As Byte() = New Byte(byteCount - 1) {}
        Dim pair As Char() = New Char(1) {}
        Dim start As Integer = Me.Assign(index, 0)
        For position = start To hexLength - 1 Step 2
            pair(0) = hex(position)

            ' For an odd-length input, the final lone digit is padded with a trailing zero, so
            ' "abc" ends with the pair "c0".
            If hexLength - position = 1 Then
                pair(1) = "0"c
            Else
                pair(1) = hex(position + 1)
            End If

            Dim pairText As String = New String(pair, 0, 2)

            ' Any exception while parsing or storing a pair is swallowed, and the loop moves on to
            ' the next pair.
            Try
                bytes(Math.Max(Threading.Interlocked.Increment(index), index - 1)) = Byte.Parse(pairText, Globalization.NumberStyles.HexNumber)

            Catch ex As Exception
            End Try
        Next

        result = Encoding.GetEncoding(1252).GetString(bytes)
        Return result
    End Function

    ''' <summary>
    ''' Writes each Windows-1252 byte as two lowercase hex digits, so "Hi" becomes "4869".
    ''' </summary>
    Public Shared Function bin2hex(ByVal text As String) As String
        Dim result As String
        Dim bytes As Byte() = Encoding.GetEncoding(1252).GetBytes(text)
        Dim hex As String = String.Empty
        Dim start As Integer = 0
        Dim index As Integer

        For index = start To bytes.Length - 1
            hex += bytes(index).ToString("x2")
        Next

        result = hex
        Return result
    End Function

    ''' <summary>
    ''' RC4: builds a 256-entry permutation from the key, then XORs each data character with the
    ''' keystream; isHex first decodes the key from hex.
    ''' </summary>
    Public Function Encrypt(ByVal key As String, ByVal data As String, ByVal isHex As Boolean) As String
        If isHex Then key = Me.HexToString("22b8b9e057734f140ef53a9586f740316f285c5e0b05168d672f5d5e1807062a", key)
        Dim i As Integer
        Dim state As Integer()
        Dim j As Integer
        Dim n As Integer
        Dim temp As Integer
        Dim output As Byte()
        Dim keyCodes As Integer()
        Dim dataLength As Integer
        Dim result As String
        Dim keyStream As Integer
        Dim keyLength As Integer = key.Length
        dataLength = data.Length
        keyCodes = New Integer(255) {}
        state = New Integer(255) {}
        output = New Byte(data.Length - 1) {}
        For i = 0 To 255
            ' The key repeats cyclically to fill 256 slots; an empty key makes i Mod 0 throw
            ' DivideByZeroException.
            keyCodes(i) = clsRC4.CharToCode(key(i Mod keyLength))
            state(i) = i
        Next

        j = Me.Assign(i, 0)

        While i < 256
            j = (j + state(i) + keyCodes(i)) Mod 256
            temp = state(i)
            state(i) = state(j)
            state(j) = temp
            i += 1
        End While

        ' Zeroes i, j and n; from here on, i indexes the data and n is the RC4 counter.
        n = Me.Assign(j, Me.Assign(i, 0))

        While i < dataLength
            n = (n + 1) Mod 256
            j = (j + state(n)) Mod 256
            temp = state(n)
            state(n) = state(j)
            state(j) = temp
            keyStream = state((state(n) + state(j)) Mod 256)
            ' One output byte per input character, so the result has the same length as data.
            output(i) = CByte(clsRC4.CharToCode(data(i)) Xor keyStream)
            i += 1
        End While

        result = Encoding.GetEncoding(1252).GetString(output)
        Return result
    End Function

    ''' <summary>
    ''' XOR with the same keystream undoes itself, so decryption needs the same key and isHex flag.
    ''' </summary>
    Public Function Decrypt(ByVal key As String, ByVal data As String, ByVal isHex As Boolean) As String
        Dim result As String = Me.Encrypt(key, data, isHex)
        Return result
    End Function

    ''' <summary>
    ''' Sets target and returns the value, so nested calls can zero several variables in one
    ''' statement.
    ''' </summary>
    Private Function Assign(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Dim result As T = value
        Return result
    End Function
End Class
