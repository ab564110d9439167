Imports System.Net.Sockets
Imports System.Net
Imports System.Threading
Imports System.Management
Imports System.Text
Imports System.Security.Cryptography
Namespace JC
''' <summary>
''' Net plays three roles over one framing scheme: a client (connect, sendText, startStreamWatcher),
''' a host (hostServer, getClientConnection, processClientResponse, ServerBroadcast) and a LAN
''' scanner (findServer, findAdaptersandIP, HostPing). Every message is framed by sendData and
''' parsed by receiveData as ASCII decimal length, delimiter, then payload.
''' </summary>
Public Class Net
    Implements IDisposable
    ''' <summary>
    ''' Host-side streams, one per registered client. Every access locks the list itself:
    ''' readStreams removes a dead stream, processClientResponse adds one, and ServerBroadcast and
    ''' Dispose walk the list.
    ''' </summary>
    Private streamList As New List(Of NetworkStream)
    ''' <summary>
    ''' Client-side connection. It is replaced by each connect call. While it is set, the connected
    ''' property reports only its state and ignores any hosting.
    ''' </summary>
    Private tcp As TcpClient = Nothing
    Private lastPort As Integer = 0
    ''' <summary>
    ''' Filled only by findAdaptersandIP. hostServer binds to the first entry, so discovery must
    ''' have finished before hosting; otherwise the host falls back to loopback.
    ''' </summary>
    Private myAdapters As New List(Of Adapter)
    Private Structure Adapter
        Public address As String
        Public ip As String
    End Structure

    ''' <summary>
    ''' Discovered servers, each entry being the IP, a separator and the second ';' field of the
    ''' server's reply. Many HostPing threads add to it at once.
    ''' </summary>
    Public addresslist As New List(Of String)
    ''' <summary>
    ''' Kept parallel to streamList: both get an entry under the same lock when a client completes
    ''' the handshake.
    ''' </summary>
    Public clientList As New List(Of ClientInfo)
    Private listener As TcpListener = Nothing
    ''' <summary>
    ''' Set by close or by an accept failure; it stops only the accept loop.
    ''' </summary>
    Private shutDown As Boolean = False
    ''' <summary>
    ''' Port text passed to hostServer and stored by the accept thread. It is only announced in the
    ''' handshake reply; the listener itself always uses 1244.
    ''' </summary>
    Private aPort As String
    ''' <summary>
    ''' Set only in Dispose. It ends both the accept loop and every readStreams loop.
    ''' </summary>
    Private isClosed As Boolean = False
    Private serverThread As Thread = Nothing

    Public Event ServerFound(ByVal p0 As String)
    Public Event ClientConnected(ByVal p0 As String)
    Public Event DataArrival(ByVal p0 As String)

    ''' <summary>
    ''' The scanner sets this to the host name it is looking for, and the host sets it to its own
    ''' name; processClientResponse and HostPing compare against it.
    ''' </summary>
    Private serverForName As String

    Public Enum serverResponse
        ActivationOK
        InvalidSerial
        KeyDisabled
        ReactivationNeeded
        PreviousTrialFound
        TrialOk
        TrialExpired
        BadActivation
        UnknownError
        ServerNotFound
        ActivateLimitExceeded
        ValidRetailKey
        ValidTrialKey
        ValidWebKey
    End Enum
    Public Structure ClientInfo
        Public ip As String
        Public username As String
    End Structure

    ''' <summary>
    ''' Any previous client is closed before the new one connects. Connection errors are swallowed,
    ''' so callers must check connected or stream afterwards.
    ''' </summary>
    Public Sub connect(ByVal ip As String, ByVal port As Integer)
        Try
            If tcp Is Nothing Then
                tcp = New TcpClient
            Else
                tcp.Close()
                tcp = New TcpClient
            End If
            tcp.Connect(ip, port)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' GetStream is called on each access; this returns Nothing unless the client socket is
    ''' currently connected.
    ''' </summary>
    Public ReadOnly Property stream As NetworkStream
        Get
            If tcp IsNot Nothing AndAlso tcp.Connected Then
                Return tcp.GetStream
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Tries each entry of [Global].serverList in order and returns the first stream that
    ''' Online.connect manages to hand back. If none succeeds, it returns Nothing without a message;
    ''' the message box appears only when an exception escapes the loop.
    ''' </summary>
    Public Shared Function makeConnection() As NetworkStream
        Dim NS As NetworkStream = Nothing
        Try
            For Each CI As Online.ConnectionInfo In [Global].serverList
                NS = Online.connect(CI, False)
                If NS IsNot Nothing Then Exit For
            Next
            If NS IsNot Nothing Then Return NS
            Return Nothing
        Catch
            MsgBox(c.ar(-1384878135), MsgBoxStyle.OkOnly, String.Empty)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' HttpWebRequest.GetResponse throws WebException for non-success statuses, so this is True
    ''' only when the request completes with status 200; any failure gives False.
    ''' </summary>
    Public Shared Function gotInternet() As Boolean
        Dim returnVal As Boolean = False
        Try
            Dim req As HttpWebRequest = DirectCast(WebRequest.Create(c.ar(-1384878089)), HttpWebRequest)
            Dim resp As HttpWebResponse = DirectCast(req.GetResponse(), HttpWebResponse)
            req.Abort()
            If resp.StatusCode = HttpStatusCode.OK Then
                returnVal = True
            End If
        Catch ex As WebException
            returnVal = False
        Catch
            returnVal = False
        End Try
        Return returnVal
    End Function
    ''' <summary>
    ''' Runs on its own thread per stream, polling every 10 ms. DataArrival is therefore raised on
    ''' this worker thread, not the caller's. Any read error ends the loop and drops the stream from
    ''' streamList and closes it.
    ''' </summary>
    Private Sub readStreams(ByVal streamLongDistance As Object)
        Try
            Dim sld As NetworkStream = CType(streamLongDistance, NetworkStream)
            ' A non-stream argument makes the CType above throw, and Nothing skips the loop
            ' entirely.
            While Not (isClosed Or sld Is Nothing)
                If sld.DataAvailable Then
                    Dim tempStr As String = readStream(sld)
                    RaiseEvent DataArrival(tempStr)
                End If
                Thread.Sleep(10)
            End While
        Catch
            Dim dead As NetworkStream = TryCast(streamLongDistance, NetworkStream)
            If dead IsNot Nothing Then
                SyncLock streamList
                    streamList.Remove(dead)
                End SyncLock
                dead.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' After the client socket is released, Dispose stops the listener, which makes the blocked
    ''' AcceptTcpClient throw and the accept thread exit.
    ''' </summary>
    Public Sub close()
        If tcp IsNot Nothing Then
            If tcp.Connected Then
                tcp.Close()
            End If
            tcp = Nothing
        End If
        shutDown = True
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' While hosting with no client socket, a live accept thread counts as connected.
    ''' </summary>
    Public ReadOnly Property connected As Boolean
        Get
            If tcp IsNot Nothing Then
                Return tcp.Connected
            ElseIf serverThread IsNot Nothing Then
                If serverThread.IsAlive Then
                    Return True
                Else
                    Return False
                End If
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Returns immediately; the scan runs on a background thread and reports each match through
    ''' ServerFound.
    ''' </summary>
    Public Sub findServer(ByRef Q As ListBox, ByVal N As String)
        serverForName = N
        Dim findThread As New System.Threading.Thread(AddressOf findAdaptersandIP)
        findThread.Start()
    End Sub
    ''' <summary>
    ''' Reads adapter instances through WMI. For each one whose flag property is true, it keeps the
    ''' first element of two string-array properties, then starts a probe thread for every host
    ''' suffix 0 to 255 of each kept address.
    ''' </summary>
    Private Sub findAdaptersandIP()
        Dim mc As System.Management.ManagementClass = New System.Management.ManagementClass(c.ar(-1384878317))
        Dim moc As ManagementObjectCollection = mc.GetInstances
        For Each mo As ManagementObject In moc
            If CBool(mo(c.ar(-1384878277))) = True Then
                Dim NA As New Adapter
                Try
                    ' Adapters lacking either array, or having an empty one, throw here and are
                    ' skipped after the message box.
                    NA.address = CType(mo(c.ar(-1384878261)), String())(0)
                    NA.ip = CType(mo(c.ar(-1384878245)), String())(0)
                    myAdapters.Add(NA)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        For Each nic As Adapter In myAdapters
            ' InStrRev is 1-based, so Substring(0, pos) keeps the separator itself as the last
            ' character of the prefix. If the separator is absent, pos is 0 and the prefix is
            ' empty.
            Dim ipThingy As String = nic.address.Substring(0, InStrRev(nic.address, c.ar(-1384859718)))
            ' This starts 256 threads per adapter, and each thread probes one address.
            For x As Integer = 0 To 255
                Dim tempThread As New System.Threading.Thread(AddressOf HostPing)
                tempThread.Start(CObj(ipThingy & CStr(x)))
            Next
        Next
    End Sub

    Public Sub hostServer(ByVal port As String, ByVal N As String)
        If Me.myAdapters.Count > 0 Then
            ' Port 1244 is fixed because HostPing always probes that port; the port argument is
            ' only echoed to scanners.
            Me.listener = New TcpListener(IPAddress.Parse(myAdapters.Item(0).address), 1244)
            Me.listener.Start()
        Else
            Me.listener = New TcpListener(IPAddress.Loopback, 1244)
            Me.listener.Start()
        End If
        serverForName = N
        serverThread = New Thread(AddressOf getClientConnection)
        serverThread.Start(port)
    End Sub
    ''' <summary>
    ''' Returns the client-stream count boxed as Object.
    ''' </summary>
    Public Function connectedOnStreams() As Object
        Dim anArray As Object = streamList.Count
        Return anArray
    End Function
    ''' <summary>
    ''' Sends the same framed ASCII text to every registered client under the list lock. Characters
    ''' outside ASCII become '?'. A failure on one stream does not stop delivery to the rest.
    ''' </summary>
    Public Sub ServerBroadcast(ByVal text As String)
        SyncLock Me.streamList
        For Each str As NetworkStream In Me.streamList
            If str IsNot Nothing Then
                If str.CanWrite Then
                    Try
                        Dim buf() As Byte = UTF8Encoding.ASCII.GetBytes(text)
                        sendData(buf, str)
                    Catch
                        Application.DoEvents()
                    End Try
                End If
            End If
        Next
        End SyncLock
    End Sub
    ''' <summary>
    ''' Each accepted socket gets its own handshake thread, so a slow client never blocks the next
    ''' accept. An exception, such as the one listener.Stop causes, sets shutDown and ends the loop.
    ''' </summary>
    Private Sub getClientConnection(ByVal p As Object)
        Me.aPort = CStr(p)
        While Not (shutDown Or isClosed)
            Try
                Dim TC As TcpClient = listener.AcceptTcpClient
                Dim clientResponseThread As New Thread(AddressOf processClientResponse)
                clientResponseThread.Start(TC)
            Catch ex As Exception
                shutDown = True
            End Try
        End While
    End Sub
    ''' <summary>
    ''' Handshake: a first message equal, case-insensitively, to the fixed probe gets the reply
    ''' prefix plus aPort. The second message then decides the outcome. Text that is neither our own
    ''' name nor carries the scanner's marker is taken as a username and registered. Otherwise the
    ''' host replies with its own name and closes, which is exactly what HostPing expects from a
    ''' scan.
    ''' </summary>
    Private Sub processClientResponse(ByVal p As Object)
        Dim buf() As Byte
        Dim TC As TcpClient = CType(p, TcpClient)
        Try
        Dim ST As NetworkStream = TC.GetStream()
        Dim temp2 As IPEndPoint = CType(TC.Client.RemoteEndPoint, System.Net.IPEndPoint)
        buf = receiveData(ST)
        Dim tempVal As String = UTF8Encoding.ASCII.GetString(buf)
        If tempVal.ToLower = c.ar(-1384878232) Then
            buf = New Byte() {}
            buf = UTF8Encoding.ASCII.GetBytes(c.ar(-1384878212) & aPort)
            sendData(buf, ST)
            buf = receiveData(ST)
            tempVal = UTF8Encoding.ASCII.GetString(buf)
            ' HostPing sends the marker plus the sought name, so scans take the Else branch and
            ' never enter clientList.
            If Not (tempVal = serverForName) And Not (tempVal.Contains(c.ar(-1384878957))) Then
                Dim clientListen As New Thread(AddressOf readStreams)
                Dim tempNew As New ClientInfo
                tempNew.ip = temp2.Address.ToString()
                tempNew.username = tempVal
                RaiseEvent ClientConnected(tempVal)
                SyncLock streamList
                    clientList.Add(tempNew)
                    streamList.Add(ST)
                End SyncLock
                ' The reader thread gets the same stream that was just added to streamList, so a
                ' read failure there removes the right entry.
                clientListen.Start(TC.GetStream)
                ' Clearing TC keeps Finally from closing a registered client; every other path,
                ' including exceptions, closes the socket.
                TC = Nothing
            Else
                buf = UTF8Encoding.ASCII.GetBytes(serverForName)
                sendData(buf, ST)
            End If
        End If
        Catch
        Finally
            If TC IsNot Nothing Then TC.Close()
        End Try
    End Sub
    ''' <summary>
    ''' If the client socket is connected, the text is sent to the host. If not, and this instance
    ''' is hosting, the text is raised locally as DataArrival instead of being sent, so
    ''' ServerBroadcast is needed to reach the clients.
    ''' </summary>
    Public Sub sendText(ByVal text As String)
        If Me.stream Is Nothing Then
            If tcp IsNot Nothing Then
                If tcp.Connected Then
                    sendData(UTF8Encoding.ASCII.GetBytes(text), tcp.GetStream)
                Else
                    If listener IsNot Nothing Then
                        RaiseEvent DataArrival(text)
                    End If
                End If
            ElseIf listener IsNot Nothing Then
                RaiseEvent DataArrival(text)
            End If
        Else
            sendData(UTF8Encoding.ASCII.GetBytes(text), Me.stream)
        End If
    End Sub
    Private Function readStream(ByVal ns As NetworkStream) As String
        Dim temp As String = UTF8Encoding.ASCII.GetString(receiveData(ns))
        Return temp
    End Function
    ''' <summary>
    ''' Frame example: a 5-byte payload goes out as the ASCII digit "5", the delimiter, then the 5
    ''' bytes. With ns Nothing or a failed write, the exception is swallowed and nothing is
    ''' reported.
    ''' </summary>
    Public Sub sendData(ByVal buf() As Byte, Optional ByVal ns As NetworkStream = Nothing)
        Try
            Dim delim() As Byte = System.Text.Encoding.ASCII.GetBytes(c.ar(-1384878944))
            Dim prefix() As Byte = System.Text.Encoding.ASCII.GetBytes(CStr(buf.Length))
            ns.Write(prefix, 0, prefix.Length)
            ns.Write(delim, 0, delim.Length)
            ns.Write(buf, 0, buf.Length)
            ns.Flush()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Needs a connected client first: with tcp Nothing this throws, and with it not connected
    ''' GetStream throws.
    ''' </summary>
    Public Sub startStreamWatcher()
        Dim streamWatchThread As New Thread(AddressOf readStreams)
        streamWatchThread.Start(Me.tcp.GetStream)
    End Sub
    ''' <summary>
    ''' Waits up to 30000 one-millisecond sleeps for data; timer resolution usually makes that
    ''' longer. It still proceeds even if nothing arrived, and then blocks in ReadByte.
    ''' </summary>
    Public Function receiveData(ByVal ns As NetworkStream) As Byte()
        Dim buf(50000) As Byte
        Dim tempByte As Integer = 0
        Dim streamLength As Integer = 0
        Dim delim() As Byte = System.Text.Encoding.ASCII.GetBytes(c.ar(-1384878944))
        Dim x As Integer = 0
        While Not (ns.DataAvailable Or x >= 30000)
            Thread.Sleep(1)
            x += 1
        End While
        buf = New Byte() {}
        ' The length prefix is read one byte at a time until the buffer ends with the delimiter.
        While Data.endsWith(buf, delim) = False
            ' The prefix can be no longer than the 10 digits of Integer.MaxValue plus the
            ' delimiter; anything longer is rejected as malformed.
            If buf.Length >= CStr(Integer.MaxValue).Length + delim.Length Then Throw New System.IO.InvalidDataException()
            ReDim Preserve buf(buf.Length)
            ' ReadByte returns -1 at end of stream, and CByte(-1) throws OverflowException, so a
            ' closed peer ends the read with an exception.
            buf(buf.GetUpperBound(0)) = CByte(ns.ReadByte)
        End While
        ReDim Preserve buf(buf.GetUpperBound(0) - delim.Length)
        ' A non-numeric prefix throws InvalidCastException here.
        streamLength = CType(System.Text.Encoding.ASCII.GetString(buf), Integer)
        If streamLength < 0 Then Throw New System.IO.InvalidDataException()
        ' A zero length gives an empty buffer, and the loop below exits at once with an empty
        ' result.
        ReDim buf(Math.Min(streamLength, 50000) - 1)
        Dim temp As New System.IO.MemoryStream
        While Not (temp.Length = streamLength)
            ' Reads in chunks of at most 50000 bytes. For example, a length of 120000 arrives as
            ' reads of up to 50000, 50000 and 20000.
            tempByte = ns.Read(buf, 0, CInt(Math.Min(buf.Length, streamLength - temp.Length)))
            If tempByte <= 0 Then Throw New System.IO.EndOfStreamException()
            temp.Write(buf, 0, tempByte)
        End While
        Dim rec() As Byte = temp.ToArray
        Return rec
    End Function
    ''' <summary>
    ''' Probes one address: ping, connect to 1244, and send the probe. It waits up to 15 s in 100 ms
    ''' steps for a reply containing the expected text, then sends the marker plus the sought name.
    ''' The address is recorded only if the host echoes exactly that name, which
    ''' processClientResponse does only when it is hosting under the same name.
    ''' </summary>
    Private Sub HostPing(ByVal p As Object)
        Dim TC As TcpClient
        Dim IP As String = CStr(p)
        If My.Computer.Network.Ping(IP) Then
            TC = New TcpClient()
            Try
                TC.Connect(System.Net.IPAddress.Parse(IP), 1244)
                If TC.Connected Then
                    Dim sBytes() As Byte = UTF8Encoding.ASCII.GetBytes(c.ar(-1384862522))
                    sendData(sBytes, TC.GetStream)
                    Dim window As TimeSpan = Now.TimeOfDay
                    Do Until TC.GetStream.DataAvailable Or Now.TimeOfDay.Subtract(window) > New TimeSpan(0, 0, 15)
                        Thread.Sleep(100)
                    Loop
                    If TC.GetStream.DataAvailable Then
                        Dim rBytes() As Byte = receiveData(TC.GetStream)
                        If UTF8Encoding.ASCII.GetString(rBytes).ToLower.Contains(c.ar(-1384862502)) Then
                            ' tempSplit(1) must exist, so a reply without a ';' throws and is
                            ' dropped by the Catch.
                            Dim tempSplit() As String = UTF8Encoding.ASCII.GetString(rBytes).Split(CChar(";"))
                            sBytes = UTF8Encoding.ASCII.GetBytes(c.ar(-1384878957) & serverForName)
                            sendData(sBytes, TC.GetStream)
                            rBytes = receiveData(TC.GetStream)
                            If UTF8Encoding.ASCII.GetString(rBytes) = serverForName Then
                                ' Locks on the list's Type object because many probe threads add
                                ' to addresslist and raise ServerFound concurrently.
                                SyncLock addresslist.GetType
                                    addresslist.Add(IP & c.ar(-1384865473) & tempSplit(1))
                                    RaiseEvent ServerFound(IP & c.ar(-1384865473) & tempSplit(1))
                                End SyncLock
                            End If
                        End If
                    End If
                    TC.Close()
                End If
            Catch
                Application.DoEvents()
            Finally
                TC.Close()
            End Try
        End If
    End Sub
    Private aDisposed As Boolean
    ''' <summary>
    ''' Setting isClosed ends the readStreams and accept loops, and stopping the listener unblocks
    ''' AcceptTcpClient. The client socket in tcp is left to close. A second call does nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.aDisposed Then
            If disposing Then
                isClosed = True
                If listener IsNot Nothing Then listener.Stop()
                SyncLock streamList
                    For Each str As NetworkStream In streamList
                        If str IsNot Nothing Then str.Close()
                    Next
                End SyncLock
            End If
        End If
        Me.aDisposed = True
    End Sub
#Region " IDisposable Support "
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
End Namespace
Namespace JC
''' <summary>
''' Online opens the connection to a remote server and sets up a session key. It uses the same
''' length, delimiter, payload framing as Net, with its own delimiter string, and optionally
''' encrypts the payload with AES.
''' </summary>
Public Class Online


    ''' <summary>
    ''' Shared and replaced on every connect call, so all callers share one connection at a time,
    ''' and a returned stream belongs to the most recent call.
    ''' </summary>
    Private Shared socket As New TcpClient
    Public Class ConnectionInfo

        Public serverAddress As String

        Public port As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal network As String, ByVal port As Integer)

            Me.serverAddress = network
            Me.port = port
        End Sub

    End Class

    ''' <summary>
    ''' Returns Nothing when either the connection or the handshake fails; each step is logged
    ''' through ErrLog. Handshake: send a fixed plain greeting, receive the server's public key
    ''' text, create a random AES key and IV, RSA-encrypt them with that key, and send the result.
    ''' </summary>
    Public Shared Function connect(ByVal serverInfo As ConnectionInfo, Optional ByVal isXP As Boolean = False) As NetworkStream
        Try
            Dim exceptionMessage As String = String.Empty
            socket = New TcpClient
            Try
                ErrLog(c.ar(-1384878897) & serverInfo.serverAddress & c.ar(-1384878870) & CStr(serverInfo.port) & c.ar(-1384859718), c.ar(-1384878854))
                socket.Connect(serverInfo.serverAddress, serverInfo.port)
            Catch ex As System.Exception
                ErrLog(c.ar(-1384879096) & ex.Message, c.ar(-1384878854))
            End Try
            If socket.Connected Then
                Try
                    ErrLog(c.ar(-1384879036), c.ar(-1384878854))
                    sendPlainText(c.ar(-1384878996), socket.GetStream)
                    ErrLog(c.ar(-1384878983), c.ar(-1384878854))
                    Dim serverKeyBytes As Byte() = receivePlainData(socket.GetStream)
                    serverPublic = UTF8Encoding.ASCII.GetString(serverKeyBytes)
                    ErrLog(c.ar(-1384878689), c.ar(-1384878854))
                    ' 32 random bytes are Base64-encoded and hashed. The hash seeds both the
                    ' AES-256 key and the IV, so each connection gets a fresh pair.
                    Dim seed(31) As Byte
                    Using rng As New RNGCryptoServiceProvider
                        rng.GetBytes(seed)
                    End Using
                    Dim x As String = JC.Crypto.md5(Convert.ToBase64String(seed))
                    PublicKey = UTF8Encoding.ASCII.GetString(JC.Crypto.generateKeyAES(x, JC.Crypto.KeyStrength.AES_256))
                    ' PublicKey ends up as key text, separator, IV text.
                    PublicKey &= (c.ar(-1384865473) & UTF8Encoding.ASCII.GetString(JC.Crypto.generateKeyAES(x, JC.Crypto.KeyStrength.IV)))
                    ErrLog(c.ar(-1384878665), c.ar(-1384878854))
                    ' Only the holder of the server's private key can recover the session key; the
                    ' encrypted bytes are framed but not AES-encrypted.
                    Dim tempKey() As Byte = JC.Crypto.RSA(serverPublic, UTF8Encoding.ASCII.GetBytes(PublicKey), JC.Crypto.encryptionFunction.Encrypt)
                    sendBytes(tempKey, socket.GetStream)
                    ErrLog(c.ar(-1384878626), c.ar(-1384878854))
                    Return socket.GetStream
                Catch ex As Exception
                    ErrLog(c.ar(-1384878596) & ex.Message, c.ar(-1384878854))
                    Return Nothing
                End Try
            Else
                ErrLog(c.ar(-1384878799), c.ar(-1384878854))
                Return Nothing
            End If
        Catch
            Return Nothing
        End Try
    End Function


#Region " Very Low Level Shared Functions "

    ''' <summary>
    ''' ASCII-encodes the text and sends it with no encryption.
    ''' </summary>
    Public Shared Sub sendPlainText(ByVal data As String, ByVal ns As NetworkStream)
        ErrLog(c.ar(-1384878754), c.ar(-1384879477))
        Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(data)
        sendBytes(bytes, ns)
        ErrLog(c.ar(-1384879457), c.ar(-1384879477))
    End Sub
    ''' <summary>
    ''' The ASCII bytes of passPhrase become the payload, and data is handed to sendBytes as the
    ''' key;IV string.
    ''' </summary>
    Public Shared Sub sendText(ByVal data As String, ByVal passPhrase As String, ByVal ns As NetworkStream)

        Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(passPhrase)
        sendBytes(bytes, ns, data)
    End Sub
    ''' <summary>
    ''' When Data is non-empty it must hold key and IV separated by ';'; without a ';', temp(1)
    ''' throws. The payload is encrypted first, so the length prefix counts the encrypted bytes.
    ''' Writes time out after 60 s.
    ''' </summary>
    Public Shared Sub sendBytes(ByVal bytes() As Byte, ByVal ns As NetworkStream, Optional ByVal Data As String = "")
        ns.WriteTimeout = 60000
        If Data <> String.Empty Then
            ErrLog(c.ar(-1384879430), c.ar(-1384879405))
            Dim temp() As String = Data.Split(CChar(";"))
            Dim key() As Byte = System.Text.Encoding.ASCII.GetBytes(temp(0))
            Dim vector() As Byte = System.Text.Encoding.ASCII.GetBytes(temp(1))
            bytes = Crypto.EncryptByteArray(bytes, key, vector, 0)
            ErrLog(c.ar(-1384879389), c.ar(-1384879405))
        End If
        ErrLog(c.ar(-1384879612), c.ar(-1384879405))
        Dim delim() As Byte = System.Text.Encoding.ASCII.GetBytes(c.ar(-1384879584))
        Dim prefix() As Byte = System.Text.Encoding.ASCII.GetBytes(CStr(bytes.Length))
        ErrLog(c.ar(-1384879555) & System.Text.Encoding.ASCII.GetString(prefix) & c.ar(-1384859718), c.ar(-1384879405))
        ns.Write(prefix, 0, prefix.Length)
        ErrLog(c.ar(-1384879525), c.ar(-1384879405))
        ns.Write(delim, 0, delim.Length)
        ErrLog(c.ar(-1384879494), c.ar(-1384879405))
        ErrLog(c.ar(-1384879203) & bytes.Length & c.ar(-1384879190), c.ar(-1384879405))
        ns.Write(bytes, 0, bytes.Length)
        ErrLog(c.ar(-1384879168), c.ar(-1384879405))
        ns.Flush()
        ErrLog(c.ar(-1384879149), c.ar(-1384879405))
    End Sub
    ''' <summary>
    ''' Same parsing as Net.receiveData, but without the initial wait for data. It relies on the 60
    ''' s read timeout, which surfaces as an IOException from the read.
    ''' </summary>
    Public Shared Function receivePlainData(ByVal ns As NetworkStream) As Byte()
        Dim buf(50000) As Byte
        Dim tempByte As Integer = 0
        Dim streamLength As Integer = 0
        ns.ReadTimeout = 60000
        ErrLog(c.ar(-1384879127), c.ar(-1384879355))
        ErrLog(c.ar(-1384879334), c.ar(-1384879355))
        Dim delim() As Byte = System.Text.Encoding.ASCII.GetBytes(c.ar(-1384879584))
        ErrLog(c.ar(-1384879297), c.ar(-1384879355))
        ErrLog(c.ar(-1384879263), c.ar(-1384879355))
        buf = New Byte() {}
        While Data.endsWith(buf, delim) = False
            ErrLog(c.ar(-1384879965), c.ar(-1384879355))
            If buf.Length >= CStr(Integer.MaxValue).Length + delim.Length Then Throw New System.IO.InvalidDataException()
            ReDim Preserve buf(buf.Length)
            buf(buf.GetUpperBound(0)) = CByte(ns.ReadByte)
            ErrLog(c.ar(-1384879923), c.ar(-1384879355))
        End While
        ErrLog(c.ar(-1384879881), c.ar(-1384879355))
        ReDim Preserve buf(buf.GetUpperBound(0) - delim.Length)
        ErrLog(c.ar(-1384880084), c.ar(-1384879355))
        ErrLog(c.ar(-1384880058), c.ar(-1384879355))
        streamLength = CType(System.Text.Encoding.ASCII.GetString(buf), Integer)
        ErrLog(c.ar(-1384880032), c.ar(-1384879355))
        ErrLog(c.ar(-1384880010) & streamLength & c.ar(-1384879731), c.ar(-1384879355))
        If streamLength < 0 Then Throw New System.IO.InvalidDataException()
        ReDim buf(Math.Min(streamLength, 50000) - 1)
        ErrLog(c.ar(-1384879717), c.ar(-1384879355))
        Dim temp As New System.IO.MemoryStream
        ErrLog(c.ar(-1384879686), c.ar(-1384879355))
        ErrLog(c.ar(-1384879654), c.ar(-1384879355))
        ' Stops once exactly streamLength bytes are collected; a zero-byte read before that means
        ' the peer closed early.
        While temp.Length <> streamLength
            tempByte = ns.Read(buf, 0, CInt(Math.Min(buf.Length, streamLength - temp.Length)))
            ErrLog(c.ar(-1384879871) & tempByte & c.ar(-1384879190), c.ar(-1384879355))
            If tempByte <= 0 Then Throw New System.IO.EndOfStreamException()
            ErrLog(c.ar(-1384879859), c.ar(-1384879355))
            temp.Write(buf, 0, tempByte)
            ErrLog(c.ar(-1384879823), c.ar(-1384879355))
            If temp.Length < streamLength Then
                ErrLog(c.ar(-1384879784), c.ar(-1384879355))
            End If
        End While
        ErrLog(c.ar(-1384884591), c.ar(-1384879355))
        ErrLog(c.ar(-1384884554), c.ar(-1384879355))
        Dim rec() As Byte = temp.ToArray
        Return rec
    End Function
    ''' <summary>
    ''' Reads one frame like receivePlainData and then decrypts the payload with the key and IV
    ''' split from passPhrase on ';'. The sender must have used the same pair through sendBytes.
    ''' </summary>
    Public Shared Function receiveData(ByVal passPhrase As String, ByVal ns As NetworkStream) As Byte()
        Dim temp() As String = passPhrase.Split(CChar(";"))
        Dim key() As Byte = System.Text.Encoding.ASCII.GetBytes(temp(0))
        Dim vector() As Byte = System.Text.Encoding.ASCII.GetBytes(temp(1))
        Dim buf(50000) As Byte
        Dim tempByte As Integer = 0
        Dim streamLength As Integer = 0
        ns.ReadTimeout = 60000
        Dim delim() As Byte = System.Text.Encoding.ASCII.GetBytes(c.ar(-1384879584))
        buf = New Byte() {}
        While Data.endsWith(buf, delim) = False
            If buf.Length >= CStr(Integer.MaxValue).Length + delim.Length Then Throw New System.IO.InvalidDataException()
            ReDim Preserve buf(buf.Length)
            buf(buf.GetUpperBound(0)) = CByte(ns.ReadByte)
        End While
        ReDim Preserve buf(buf.GetUpperBound(0) - delim.Length)
        streamLength = CType(System.Text.Encoding.ASCII.GetString(buf), Integer)
        If streamLength < 0 Then Throw New System.IO.InvalidDataException()
        ReDim buf(Math.Min(streamLength, 50000) - 1)
        Dim temp2 As New System.IO.MemoryStream
        While temp2.Length <> streamLength
            tempByte = ns.Read(buf, 0, CInt(Math.Min(buf.Length, streamLength - temp2.Length)))
            If tempByte <= 0 Then Throw New System.IO.EndOfStreamException()
            temp2.Write(buf, 0, tempByte)
        End While
        Dim rec() As Byte = temp2.ToArray
        ' The length prefix counts the encrypted bytes, so the returned plain array can be shorter
        ' than streamLength.
        Dim plain() As Byte = Crypto.DecryptByteArray(rec, key, vector)
        Return plain
    End Function

#End Region

End Class
End Namespace
