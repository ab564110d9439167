' Stand-in for the activation servers that 002's licence code (Activation, ActivationClient,
' ServerConnection) talks to; the real servers can't be had. It listens on 127.0.0.1 only, speaks
' the client's framing and handshake through 002's own ServerConnection and Cipher code with the
' same hidden-string stand-in (length, delimiter, payload; "hello"; its RSA public key as XML; the
' client's AES key and IV RSA-encrypted; then AES for every message), decrypts and logs each
' request and refuses every one: it never answers with a trial start, an activation or a valid
' key. A plain HTTP request on the same port (the client's connectivity check) gets 200.
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports CoreClasses

Public Module LicenceServer

    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 63016)
        Start(port)
        Log("listening on 127.0.0.1:" & port & ", refusing every request")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts listening on 127.0.0.1:port and serves each connection on its own thread.</summary>
    Public Function Start(ByVal port As Integer) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim acceptLoop As New Threading.Thread(
            Sub()
                Do
                    Dim client As TcpClient = listener.AcceptTcpClient()
                    Dim t As New Threading.Thread(Sub() Serve(client))
                    t.IsBackground = True
                    t.Start()
                Loop
            End Sub)
        acceptLoop.IsBackground = True
        acceptLoop.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim ns As NetworkStream = client.GetStream()
                Dim first(0) As Byte
                client.Client.Receive(first, 1, SocketFlags.Peek)
                If Char.IsLetter(ChrW(first(0))) Then
                    AnswerHttp(ns)
                    Return
                End If

                Log("handshake: " & Encoding.ASCII.GetString(ServerConnection.ReceivePayload(ns)))
                Using rsa As New RSACryptoServiceProvider
                    ServerConnection.SendPayload(Encoding.ASCII.GetBytes(rsa.ToXmlString(False)), ns, String.Empty)
                    Dim keyList As String = Encoding.ASCII.GetString(rsa.Decrypt(ServerConnection.ReceivePayload(ns), False))
                    Log("handshake: client AES key received")
                    Do
                        Dim request As String = Encoding.ASCII.GetString(ServerConnection.ReceiveDecryptedPayload(keyList, ns))
                        Dim reply As String = Refusal(request)
                        Log("request: " & request & "  -> refused with " & reply)
                        ServerConnection.SendKeyedText(keyList, reply, ns)
                    Loop
                End Using
            End Using
        Catch ex As IO.EndOfStreamException
            Log("connection closed")
        Catch ex As Exception
            Log("connection ended: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The reply verb for a request, one of the refusals that Activation.ProcessReturn knows: a
    ''' trial registration gets its "previous trial found" verb, every other request (serial
    ''' check, licence check, new activation) its "bad serial" verb.
    ''' </summary>
    Public Function Refusal(ByVal request As String) As String
        If request.StartsWith("Initial Reg|") Then Return StringTable.Lookup(82491915)
        Return StringTable.Lookup(82492374)
    End Function

    Private Sub AnswerHttp(ByVal ns As NetworkStream)
        Dim reader As New IO.StreamReader(ns, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        While reader.ReadLine() <> String.Empty
        End While
        Log("http: " & requestLine & "  -> 200")
        Dim answer() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: 2" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "OK")
        ns.Write(answer, 0, answer.Length)
    End Sub

    Private Sub Log(ByVal text As String)
        Console.WriteLine(Now.ToString("HH:mm:ss") & " licence stand-in: " & text)
    End Sub

End Module
