Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The hashing, key derivation, RSA and AES calls of the licence code: the server handshake
''' (MD5 seed, AES key and IV picked from it, key sent RSA-encrypted), the AES-CBC framing after it,
''' and the key file (base64 AES text under a key derived from the machine).
''' </summary>
Friend NotInheritable Class Cipher

    Public Enum CipherMode
        ''' <summary>16 ASCII characters, the initialisation vector.</summary>
        IV = 0
        ''' <summary>32 ASCII characters, a 256-bit AES key.</summary>
        Key = 1
        ''' <summary>The second part of a "key;length" pair sent to the server: the IV.</summary>
        Length = 2
    End Enum

    Public Enum KeyFormat
        ''' <summary>The key is the RSA public key as .NET XML.</summary>
        Plain = 0
    End Enum

    ' Positions in the MD5 base64 text (first 22 characters) that make up the key and the IV.
    Private Shared ReadOnly keyPicks() As Integer = {5, 20, 1, 3, 21, 18, 7, 4, 8, 9, 17, 16, 12, 2, 18, 15, 1, 3, 21, 13, 19, 2, 4, 17, 7, 6, 20, 15, 3, 5, 11, 16}
    Private Shared ReadOnly ivPicks() As Integer = {8, 2, 17, 21, 1, 6, 13, 11, 4, 6, 16, 9, 17, 2, 14, 12}
    Private Shared ReadOnly rand As New Random

    ''' <summary>The same seed always gives the same bytes.</summary>
    Public Shared Function DeriveBytes(ByVal seedString As String, ByVal mode As CipherMode) As Byte()
        Dim k As String = Encrypt(seedString)
        k = k.Substring(0, k.Length - 2)
        Dim seq As New StringBuilder
        For Each i As Integer In If(mode = CipherMode.Key, keyPicks, ivPicks)
            seq.Append(k.Chars(i))
        Next
        Return Encoding.ASCII.GetBytes(seq.ToString())
    End Function

    ''' <summary>MD5 of the ASCII text, base64 encoded.</summary>
    Public Shared Function Encrypt(ByVal text As String) As String
        Using md As New MD5CryptoServiceProvider
            Return Convert.ToBase64String(md.ComputeHash(Encoding.ASCII.GetBytes(text)))
        End Using
    End Function

    Public Shared Function Encrypt(ByVal seedString As String, ByVal mode As CipherMode) As Byte()
        Return DeriveBytes(seedString, mode)
    End Function

    ''' <summary>RSA (PKCS#1 v1.5) with the public key given as XML.</summary>
    Public Shared Function Encrypt(ByVal xmlKey As String, ByVal data() As Byte, ByVal format As KeyFormat) As Byte()
        Using RSAalg As New RSACryptoServiceProvider
            RSAalg.FromXmlString(xmlKey)
            Return RSAalg.Encrypt(data, False)
        End Using
    End Function

    ''' <summary>AES of the UTF-8 text, base64 encoded so it can be written to a file.</summary>
    Public Shared Function Encrypt(ByVal Plaintext As String, ByVal key() As Byte, ByVal IV() As Byte) As String
        Return Convert.ToBase64String(Encrypt(Encoding.UTF8.GetBytes(Plaintext), key, IV, 0))
    End Function

    ''' <summary>AES-CBC with PKCS7 padding; speed is a pause in milliseconds after each megabyte.</summary>
    Public Shared Function Encrypt(ByVal Buffer() As Byte, ByVal key() As Byte, ByVal IV() As Byte, ByVal speed As Integer) As Byte()
        Using AESen As New RijndaelManaged, ss As New MemoryStream
            AESen.Padding = PaddingMode.PKCS7
            AESen.Mode = Security.Cryptography.CipherMode.CBC
            Using ctStr As New CryptoStream(ss, AESen.CreateEncryptor(key, IV), CryptoStreamMode.Write)
                For pos As Integer = 0 To Buffer.Length - 1 Step 1048576
                    ctStr.Write(Buffer, pos, Math.Min(1048576, Buffer.Length - pos))
                    If speed > 0 Then Threading.Thread.Sleep(speed)
                Next
                ctStr.FlushFinalBlock()
                Return ss.ToArray()
            End Using
        End Using
    End Function

    ''' <summary>Reverse of Encrypt(String, Byte(), Byte()); toplay is not used.</summary>
    Public Shared Function Decrypt(ByVal CypherText As String, ByVal key() As Byte, ByVal IV() As Byte, ByVal toplay As FileStream) As String
        Return Encoding.ASCII.GetString(Decrypt(Convert.FromBase64String(CypherText), key, IV))
    End Function

    Public Shared Function Decrypt(ByVal Buffer() As Byte, ByVal key() As Byte, ByVal IV() As Byte) As Byte()
        Using Dec As New RijndaelManaged, MemStr As New MemoryStream(Buffer), plain As New MemoryStream
            Using ctStr As New CryptoStream(MemStr, Dec.CreateDecryptor(key, IV), CryptoStreamMode.Read)
                ctStr.CopyTo(plain)
            End Using
            Return plain.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Hex text in which each ASCII byte is written lowered by a random 0-9, followed by that
    ''' amount, so the same input gives a different text each time.
    ''' </summary>
    Public Shared Function jc1(ByVal inData As String) As String
        Dim outData As New StringBuilder
        For Each b As Byte In Encoding.ASCII.GetBytes(inData)
            Dim tmp As Integer = rand.Next(0, 10)
            outData.Append((b - tmp).ToString("X2")).Append(tmp.ToString("X2"))
        Next
        Return outData.ToString()
    End Function

End Class
