Imports System.Text
Imports System.Net.Sockets
Imports System.IO
Namespace JC
Public Class Online
    Private Shared V As New System.Net.Sockets.TcpClient
    Public Shared Sub sendPlainText(ByVal message As String, ByVal stream As NetworkStream)
        Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(message)
        sendBytes(data, stream)
        stream.Flush()
    End Sub
    Private Shared Function decomposeKey(ByVal key As String) As List(Of Byte())
        Dim keyParts() As String = key.Split(";")
        Dim encodesKey As List(Of Byte()) = New List(Of Byte())
        Dim theEncodingIV As Byte()
        theEncodingIV = System.Text.Encoding.ASCII.GetBytes(keyParts(0))
        encodesKey.Add(theEncodingIV)
        theEncodingIV = New Byte() {}
        theEncodingIV = System.Text.Encoding.ASCII.GetBytes(keyParts(1))

        encodesKey.Add(theEncodingIV)
        Return encodesKey
    End Function
    Public Shared Sub sendText(ByVal message As String, ByVal stream As NetworkStream)
        Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(message)
        sendBytes(data, stream)
    End Sub
    Public Shared Sub sendText(ByVal message As String, ByVal stream As NetworkStream, ByVal key As String)
        Dim b64encdstr = decomposeKey(key)
        Dim crypted As String = CoreClasses.Crypto.EncryptString(message, b64encdstr(0), b64encdstr(1))
        sendText(crypted, stream)
    End Sub
    Public Shared Sub sendBytes(ByVal data As Byte(), ByVal Stream As NetworkStream)
        Dim maxPacketSize As Integer = 9086
        Dim header(16) As Byte ' 13 bytes total size of data + 4 bytes packet size
        stampHeader(header, data.Length, maxPacketSize)
        Stream.Write(header, 0, header.Length) ' sendHeader
        Stream.Flush()


        Dim remaining As Integer = 0
        Dim Stage As Byte() = New Byte() {}
        'Next sendDATA 
        For i As Integer = remaining To data.Length - 1 Step 1
            If data.Length - i < maxPacketSize Then
                'the amount of data available is less than the max packet size then use whatever is available as the package size
                maxPacketSize = CInt(data.Length - i)
            End If
            ReDim Stage(maxPacketSize - 1) ' allocate the needed memoriefor the packet
            Array.Copy(data, i, Stage, 0, maxPacketSize) ' copy the needed data from the data array to the packet
            ' send out the packet
            Stream.Write(Stage, 0, Stage.Length)
            Stream.Flush()
            i += Stage.Length - 1
        Next
    End Sub
    Public Shared Sub sendBytes(ByVal data As Byte(), ByVal Stream As NetworkStream, ByVal key As String)
        Dim b64encdstr = decomposeKey(key)
        Dim crypted As Byte() = CoreClasses.Crypto.EncryptByteArray(data, b64encdstr(0), b64encdstr(1), 0)
        sendBytes(crypted, Stream)
    End Sub
    Private Shared Sub stampHeader(ByRef hd As Byte(), ByVal dataSize As String, ByVal maxPacketSize As String)
        If dataSize.Length < 13 Then
            ' to ensure consistency in the length of the data transmitted by fillin ASCII for PAD
            dataSize = dataSize.PadLeft(13, "0")

        End If
        If maxPacketSize.Length < 4 Then
            ' to ensure that maxpacket length is 4 digits
            maxPacketSize = maxPacketSize.PadLeft(4, "0")
        End If
        Dim pkt As Byte() = New Byte() {}
        Dim msg As Byte() = System.Text.Encoding.ASCII.GetBytes(dataSize)
        pkt = Encoding.ASCII.GetBytes(maxPacketSize)
        For i As Integer = 0 To 12
            hd(i) = msg(i)
        Next
        For i As Integer = 13 To 16
            hd(i) = pkt(i - 13)
        Next
    End Sub
    Public Shared Function receiveBytes(ByVal Stream As NetworkStream) As Byte()
        Dim StartTime As Date = Now

        Dim data As Byte() = New Byte() {}
        While Not (Stream.DataAvailable Or (Now.Subtract(StartTime).TotalSeconds > 30))
            Threading.Thread.Sleep(10)
        End While

        Dim expectedpktsize As Integer
        While Stream.DataAvailable
            Dim bytesread As Integer = 0
            Dim theData As New MemoryStream
            ReDim data(16)
            Dim headerRead As Integer = 0
            While headerRead < data.Length
                bytesread = Stream.Read(data, headerRead, data.Length - headerRead)
                If bytesread <= 0 Then
                    Throw New EndOfStreamException()
                End If
                headerRead += bytesread
            End While
            ' get the session key-value pair
            Dim bufferSize(12) As Byte
            Dim pktsize(3) As Byte
            Array.Copy(data, bufferSize, 13)
            Array.Copy(data, 13, pktsize, 0, 4)
            Dim pktsize_j As Integer = CInt(Encoding.ASCII.GetString(bufferSize)) ' get the amount of data left to send
            expectedpktsize = CInt(Encoding.ASCII.GetString(pktsize))
            If pktsize_j < 0 OrElse expectedpktsize <= 0 Then
                Throw New InvalidDataException("Invalid message header.")
            End If
            While theData.Length < pktsize_j
                'everything is not in the current packet

                Dim buffer As New MemoryStream() 'for now the buffer will have the entire packet
                If pktsize_j - theData.Length < expectedpktsize Then
                    expectedpktsize = CInt(pktsize_j - theData.Length) 'if the data still available is less than the packet size. 'where message is chucked into smaller parts
                End If
                ReDim data(expectedpktsize - 1)
                While buffer.Length <> expectedpktsize 'recieve an entire packet
                    ReDim data(CInt(expectedpktsize - buffer.Length) - 1)
                    bytesread = Stream.Read(data, 0, data.Length)
                    If bytesread <= 0 Then
                        Throw New EndOfStreamException()
                    End If
                    ReDim Preserve data(bytesread - 1)
                    buffer.Write(data, 0, data.Length)
                End While
                data = buffer.ToArray
                theData.Write(data, 0, data.Length) 'write to the the buffer
                data = Nothing
                buffer.Dispose()
            End While
            Return theData.ToArray
        End While
        Return data
    End Function
    Public Shared Function receiveBytes(ByVal Stream As NetworkStream, ByVal key As String) As Byte()
        Dim B64encdstr = decomposeKey(key)
        Dim crypted As Byte() = receiveBytes(Stream)
        Dim decrypted As Byte() = CoreClasses.Crypto.DecryptByteArray(crypted, B64encdstr(0), B64encdstr(1))
        Return decrypted
    End Function
    Public Shared Function receiveText(ByVal stream As NetworkStream) As String
        Dim enString As String = Encoding.ASCII.GetString(receiveBytes(stream))
        Return enString
    End Function
    Public Shared Function receiveText(ByVal stream As NetworkStream, ByVal key As String) As Object
        Dim B64encdstr = decomposeKey(key)
        Return CoreClasses.Crypto.DecryptString(receiveText(stream), B64encdstr(0), B64encdstr(1))
    End Function
End Class
End Namespace
