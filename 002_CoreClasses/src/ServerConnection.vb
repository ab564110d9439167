Imports System.Net.Sockets
Imports System.Text

Friend NotInheritable Class ServerConnection

    Private Shared serverClient As New System.Net.Sockets.TcpClient()

    ''' <summary>
    ''' Method that attempts to connect to a server specified in the args provided. (takes args rather than actual directly)
    ''' </summary>
    ''' <param name="server">Server to try connect to.</param>
    Public Shared Function ConnectToServer(ByVal server As CoreClasses.ConnectionInfo, ByVal doExtra As Boolean) As NetworkStream
        Try
            Dim serverData() As Byte
            Dim finalData As String = String.Empty

            serverClient = New TcpClient
            serverClient.SendTimeout = 5000
            serverClient.ReceiveTimeout = 5000
            Try
                CoreClasses.Global.ErrLog("Trying TcpClient.Connect(" & server.serverAddress & "," & server.port & StringTable.Lookup(82486225), "KP")

                serverClient.Connect(server.serverAddress, server.port)
            Catch ex As Exception
                CoreClasses.Global.ErrLog(StringTable.Lookup(82491154) & server.serverAddress & "," & server.port & StringTable.Lookup(82491151) & ex.Message, "KP")
            End Try

            If serverClient.Connected Then
                Try
                    CoreClasses.Global.ErrLog("Sending hello..", "KP")

                    SendText("hello", serverClient.GetStream())
                    CoreClasses.Global.ErrLog("Sent. reading results", "KP")

                    serverData = ReceivePayload(serverClient.GetStream())
                    CoreClasses.Global.serverPublic = UnicodeEncoding.ASCII.GetString(serverData)

                    CoreClasses.Global.ErrLog("Checking if doExtra flagged", "KP")

                    Dim seedBytes(31) As Byte
                    Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
                        rng.GetBytes(seedBytes)
                    End Using
                    finalData = Cipher.Encrypt(Convert.ToBase64String(seedBytes))
                    CoreClasses.Global.PublicKey = UnicodeEncoding.ASCII.GetString(Cipher.Encrypt(finalData, Cipher.CipherMode.Key))
                    CoreClasses.Global.PublicKey &= ";" & UnicodeEncoding.ASCII.GetString(Cipher.Encrypt(finalData, Cipher.CipherMode.Length))
                    CoreClasses.Global.ErrLog("Not flagged or finished extra", "KP")

                    Dim b() As Byte = Cipher.Encrypt(CoreClasses.Global.serverPublic, System.Text.UnicodeEncoding.ASCII.GetBytes(CoreClasses.Global.PublicKey), Cipher.KeyFormat.Plain)
                    SendPayload(b, serverClient.GetStream(), String.Empty)
                    CoreClasses.Global.ErrLog("Writing done", "KP")
                    Return serverClient.GetStream()

                Catch ex As Exception
                    CoreClasses.Global.ErrLog("Failed to write/read to/from stream: " & ex.Message, "KP")
                    Return Nothing
                End Try

            Else
                CoreClasses.Global.ErrLog("Failed to connect to server!", "KP")
                Return Nothing
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes a string to the datastream using unencrypted message length method.
    ''' </summary>
    ''' <param name="TextToWrite">The text to write.</param>
    ''' <param name="ClientStream">The client stream.</param>
    Public Shared Sub SendText(ByVal TextToWrite As String, ByVal ClientStream As NetworkStream)
        CoreClasses.Global.ErrLog("WSWUL Called for str", "WSWUL")

        Dim serverPublic As Byte() = System.Text.UnicodeEncoding.ASCII.GetBytes(TextToWrite)

        SendPayload(serverPublic, ClientStream, String.Empty)
        CoreClasses.Global.ErrLog("WSWUL Called Finished", "WSWUL")

    End Sub

    ''' <summary>
    ''' Writes a string to the datastream using unencrypted message length method.
    ''' </summary>
    ''' <param name="encKeyList">The encryption key list to use (serverkey;length).</param>
    ''' <param name="TextToWrite">The text to write.</param>
    ''' <param name="ClientStream">The client stream.</param>
    Public Shared Sub SendKeyedText(ByVal encKeyList As String, ByVal TextToWrite As String, ByVal ClientStream As NetworkStream)
        Dim b() As Byte = System.Text.UnicodeEncoding.ASCII.GetBytes(TextToWrite)
        SendPayload(b, ClientStream, encKeyList)
    End Sub

    ''' <summary>
    ''' Writes a byte array to the datastream using unencrypted message length method (Without key; no encrpytion other 
    ''' than use of client public).
    ''' </summary>
    ''' <param name="bytesToSend">The bytes to send.</param>
    ''' <param name="ClientStream">The client stream.</param>
    Public Shared Sub SendPayload(ByVal bytesToSend() As Byte, ByVal ClientStream As NetworkStream, _
                                  ByVal encList As String)
        ClientStream.WriteTimeout = 60000
        If encList <> String.Empty Then

            CoreClasses.Global.ErrLog(StringTable.Lookup(82479497), "WEW,ULenc")
            Dim sPart() As String = encList.Split(";")
            Dim SKeyArr As Byte() = System.Text.Encoding.ASCII.GetBytes(sPart(0))
            Dim SlengthArr As Byte() = System.Text.Encoding.ASCII.GetBytes(sPart(1))

            bytesToSend = Cipher.Encrypt(bytesToSend, SKeyArr, SlengthArr, 0)
            CoreClasses.Global.ErrLog("After encrypt", "WEW,ULenc")

        End If
        CoreClasses.Global.ErrLog("Writing Length", "WEW,ULenc")

        Dim data1 As Byte() = System.Text.Encoding.ASCII.GetBytes(StringTable.Lookup(82479379))

        Dim length As Byte() = System.Text.UnicodeEncoding.ASCII.GetBytes(CStr(bytesToSend.Length))
        CoreClasses.Global.ErrLog("Length is [" & System.Text.Encoding.ASCII.GetString(length) & StringTable.Lookup(82486225), "WEW,ULenc")

        ClientStream.Write(length, 0, length.Length)

        CoreClasses.Global.ErrLog("Writing end-padding...", "WEW,ULenc")
        ClientStream.Write(data1, 0, data1.Length)

        CoreClasses.Global.ErrLog(StringTable.Lookup(82479305), "WEW,ULenc")
        CoreClasses.Global.ErrLog("Writing data...[" & bytesToSend.Length & StringTable.Lookup(82479257), "WEW,ULenc")

        ClientStream.Write(bytesToSend, 0, bytesToSend.Length)
        CoreClasses.Global.ErrLog("Data write done", "WEW,ULenc")

        ClientStream.Flush()
        CoreClasses.Global.ErrLog("Flush complete", "WEW,ULenc")

    End Sub

    ''' <summary>
    ''' Reads an array of bytes from the stream and return the resulting byte array.
    ''' <example>String variable = System.Text.UnicodeEncoding.ASCII.GetString(ReceivePayload(ClientStream)    </example>
    ''' </summary>
    ''' <param name="ClientStream">The client stream.</param>
    Public Shared Function ReceivePayload(ByVal ClientStream As NetworkStream) As Byte()
        Dim mainData As Byte() = New Byte(50000) {}
        Dim sizeRead As Integer = 0
        Dim msgSize As Integer = 0
        ClientStream.ReadTimeout = 60000
        CoreClasses.Global.ErrLog("Starting Read of unenc length", "RBWUL")

        CoreClasses.Global.ErrLog("Reading Size - ", "RBWUL")
        Dim sizeData As Byte() = System.Text.Encoding.ASCII.GetBytes(StringTable.Lookup(82479379))

        CoreClasses.Global.ErrLog("Reading Size - Complete", "RBWUL")
        CoreClasses.Global.ErrLog("Reading Size - Getting Data", "RBWUL")
        mainData = New Byte() {}

        While Not ByteMatch.CompareBytesArr(mainData, sizeData)

            CoreClasses.Global.ErrLog("===Base===Reading in as more data unknown - looking for message...", "RBWUL")
            If mainData.Length >= sizeData.Length + Integer.MaxValue.ToString().Length Then
                Throw New System.IO.InvalidDataException("Message length prefix is too long.")
            End If
            '// Increase the size of the data to fit one more byte.
            ReDim Preserve mainData(mainData.Length)

            '// Read in one more byte, because that's all we know now... I know it's bad practice, but we're not told
            '// the length so we need to do it like this.
            Dim nextByte As Integer = ClientStream.ReadByte()
            If nextByte < 0 Then
                Throw New System.IO.EndOfStreamException("Connection closed while reading message length.")
            End If
            mainData(mainData.GetUpperBound(0)) = CByte(nextByte)

            CoreClasses.Global.ErrLog("===Base===Reading in as more data unknown - Looking for message - completed loop", "RBWUL")
        End While

        CoreClasses.Global.ErrLog("Isolating data - removing postfix...", "RBWUL")
        '// Copy the data to remove the size.
        ReDim Preserve mainData(mainData.GetUpperBound(0) - sizeData.Length)

        '// Setup our byte size.
        CoreClasses.Global.ErrLog("Getting string version of sizeArr", "RBWUL")
        CoreClasses.Global.ErrLog(StringTable.Lookup(82479933), "RBWUL")
        Dim sizeString As String = System.Text.Encoding.ASCII.GetString(mainData)
        msgSize = CInt(sizeString)
        If msgSize < 0 Then
            Throw New System.IO.InvalidDataException("Message length is invalid.")
        End If
        CoreClasses.Global.ErrLog(StringTable.Lookup(82479827), "RBWUL")
        CoreClasses.Global.ErrLog("Msgsize is [" & CStr(msgSize) & "]", "RBWUL")

        '// Buffer used to read the message in chunks.
        mainData = New Byte(50000) {}
        CoreClasses.Global.ErrLog("Resized", "RBWUL")

        Dim ms As New System.IO.MemoryStream()
        '// Setup memstream to read into.
        CoreClasses.Global.ErrLog("Created memstream", "RBWUL")
        CoreClasses.Global.ErrLog("Starting while loop which will last until we read the entire message in", "RBWUL")

        While ms.Length < msgSize
            sizeRead = ClientStream.Read(mainData, 0, CInt(Math.Min(mainData.Length, msgSize - ms.Length)))

            CoreClasses.Global.ErrLog("On while==> Read [" & CStr(sizeRead) & StringTable.Lookup(82479257), "RBWUL")
            If sizeRead <= 0 Then
                Throw New System.IO.EndOfStreamException("Connection closed before the whole message was read.")
            End If

            ms.Write(mainData, 0, sizeRead)
            CoreClasses.Global.ErrLog("Written; checking if end of message reached in main stream", "RBWUL")
        End While
        CoreClasses.Global.ErrLog("While loop completed, end of message in stream", "RBWUL")
        CoreClasses.Global.ErrLog("Returning bytes from ms stream as string", "RBWUL")
        Return ms.ToArray()

    End Function

    ''' <summary>
    ''' Reads an encrypted message from the stream and return the resulting <em>decrypted</em> byte array.
    ''' </summary>
    ''' <param name="encList">The encryption list for decryption.</param>
    ''' <param name="ClientStream">The client stream.</param>
    Public Shared Function ReceiveDecryptedPayload(ByVal encList As String, ByVal ClientStream As NetworkStream) As Byte()
        Dim sPart() As String = encList.Split(";")

        Dim SKey As Byte() = System.Text.Encoding.ASCII.GetBytes(sPart(0))
        Dim Slength As Byte() = System.Text.Encoding.ASCII.GetBytes(sPart(1))
        Dim mainData As Byte() = New Byte(50000) {}
        Dim sizeRead As Integer = 0
        Dim msgSize As Integer = 0
        ClientStream.ReadTimeout = 60000

        Dim sizeData As Byte() = System.Text.Encoding.ASCII.GetBytes(StringTable.Lookup(82479379))
        Dim tmpInt As Integer = 0

        mainData = New Byte() {}
        While Not ByteMatch.CompareBytesArr(mainData, sizeData)
            If mainData.Length >= sizeData.Length + Integer.MaxValue.ToString().Length Then
                Throw New System.IO.InvalidDataException("Message length prefix is too long.")
            End If
            '// Increase the size of the data to fit one more byte.
            ReDim Preserve mainData(mainData.Length)

            '// Read in one more byte, because that's all we know now... I know it's bad practice, but we're not told
            '// the length so we need to do it like this.
            tmpInt = ClientStream.ReadByte()
            If tmpInt < 0 Then
                Throw New System.IO.EndOfStreamException("Connection closed while reading message length.")
            End If
            mainData(mainData.GetUpperBound(0)) = CByte(tmpInt)

        End While

        '// Copy the data to remove the size.
        ReDim Preserve mainData(mainData.GetUpperBound(0) - sizeData.Length)

        '// Setup our byte size.
        Dim sizeString As String = System.Text.Encoding.ASCII.GetString(mainData)

        msgSize = CInt(sizeString)
        If msgSize < 0 Then
            Throw New System.IO.InvalidDataException("Message length is invalid.")
        End If

        '// Buffer used to read the message in chunks.
        mainData = New Byte(50000) {}

        '// Setup memstream to read into.
        Dim ms As New System.IO.MemoryStream()

        While ms.Length < msgSize
            sizeRead = ClientStream.Read(mainData, 0, CInt(Math.Min(mainData.Length, msgSize - ms.Length)))
            If sizeRead <= 0 Then
                Throw New System.IO.EndOfStreamException("Connection closed before the whole message was read.")
            End If

            ms.Write(mainData, 0, sizeRead)
        End While

        Return Cipher.Decrypt(ms.ToArray(), SKey, Slength)
    End Function
End Class
