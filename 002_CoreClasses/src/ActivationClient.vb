Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Friend NotInheritable Class ActivationClient

    Private isActivated As Boolean = False

    ''' <summary>
    ''' Function to check whether we have internet connection.
    ''' </summary>
    ''' <remarks>Attempt to access the check site carrying 
    ''' with it a fixed amount of non-user data (empty), and only return a boolean (true or false)</remarks>
    Public Shared Function IsInternetAvailable() As Boolean
        Dim status = False
        'Check if we can connect to the internet
        Try
            Dim checkRequest = DirectCast(WebRequest.Create(CoreClasses.Global.checkURL), HttpWebRequest)
            Dim checkResponse = DirectCast(checkRequest.GetResponse(), HttpWebResponse)
            checkRequest.Abort()
            If checkResponse.StatusCode = HttpStatusCode.OK Then
                status = True
            End If
        Catch e As WebException
            'That means no internet connection or ???
            status = False
        Catch ex As Exception
            status = False
        End Try
        Return status
    End Function

    ''' <summary>
    ''' Function to check if we can connect to any of our servers.
    ''' </summary>
    ''' <returns>NetworkStream is successful.</returns>
    ''' <remarks>We try each one of the servers defined in the serverlist until we successfully connect 
    ''' or we have tried them all.</remarks>
    Public Shared Function OpenServerStream() As NetworkStream
        Dim ClientStream As NetworkStream = Nothing
        Try
            For Each server As CoreClasses.ConnectionInfo In CoreClasses.Global.serverList
                ClientStream = ServerConnection.ConnectToServer(server, False)
                If Not ClientStream Is Nothing Then Exit For
            Next

            If Not ClientStream Is Nothing Then
                Return ClientStream
            Else
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox("Problem connecting to ANY server.. " & vbNewLine & "Please inform support if this message continues to appear.")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Function to check and validate the given code with the server.
    ''' </summary>
    Public Shared Function Activate(ByVal valCode As String) As CoreClasses.Activation.serverResponse
        Dim action As String = String.Empty
        Dim ClientStream As NetworkStream = OpenServerStream()
        If Not ClientStream Is Nothing Then
            ServerConnection.SendKeyedText(CoreClasses.Global.PublicKey, "2;" & valCode, ClientStream)

            Dim mainData As String = System.Text.UnicodeEncoding.ASCII.GetString(ServerConnection.ReceiveDecryptedPayload(CoreClasses.Global.PublicKey, ClientStream))
            If CoreClasses.Global.RegBox.ProgressBar1.Value < CoreClasses.Global.RegBox.ProgressBar1.Maximum Then
                CoreClasses.Global.RegBox.ProgressBar1.Value += 1
            End If

            action = CoreClasses.Activation.getAction(mainData)

            Return CoreClasses.Activation.ProcessReturn(mainData, action, ClientStream)
        Else
            Return CoreClasses.Activation.serverResponse.ServerNotFound
        End If

    End Function
End Class
