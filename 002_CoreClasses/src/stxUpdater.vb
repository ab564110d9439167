Imports System.Net

Public Class stxUpdater
    Implements IDisposable
#Region "Contained Classes"
    ''' <summary>
    ''' Filled by getUpdateInfo from the downloaded info text; a version of -1 means the text could
    ''' not be fetched or parsed, and a missing "version" key leaves it at 0.
    ''' </summary>
    Structure UpdateInformation
        Dim version As Integer
        Dim forced As Boolean
        Dim updateURL As String
        Dim news As String
        Dim newsVersion As Integer
        Dim changeLog As String
    End Structure
    Public Delegate Sub CompletedDelegate()
    Public Delegate Sub ProgressDelegate(ByVal text As String, ByVal progress As Double)
    Public Delegate Sub UpdateAvailableSub()
#End Region
#Region "Memeber Variables"
    ''' <summary>
    ''' Set only by Dispose; updateCheck reads it once, after its startup wait, and returns without
    ''' contacting the server when it is True.
    ''' </summary>
    Private Shutdown As Boolean = False
    Public UpdateURL As String = ""
    Public myVersion As Integer
    Public localPath As String
    Private commandLineParams As String
    Private updateChkThread As Threading.Thread
    ''' <summary>
    ''' Ends updateCheck's ten-second wait early; Dispose sets it together with Shutdown, so the
    ''' thread then returns at the Shutdown test.
    ''' </summary>
    Private abortUpdate As Boolean = False
    Private updateAvailableHandler As UpdateAvailableSub
    Private msgText As String
    Public updateInfo As UpdateInformation
    Private failedString As String = ""
    Private progressCallback As ProgressDelegate
    Private completedCallback As CompletedDelegate
    ''' <summary>
    ''' Set by DownloadFile just before the transfer starts and used by GetTimeRemaining as time
    ''' zero.
    ''' </summary>
    Private downloadStartTime As Date
#End Region
    Public Sub New(ByVal _UpdateURL As String, ByVal _myVersion As Integer, ByVal _localPath As String, ByVal _DownloadMsgBoxText As String, Optional ByVal _commandLineParameters As String = "/SILENT")
        ' Passing no handler makes the other constructor use DefaultUpdateAvailable, which is the
        ' only reader of msgText; the check thread reaches it only after waiting up to ten
        ' seconds.
        Me.New(_UpdateURL, _myVersion, _localPath, CType(Nothing, UpdateAvailableSub), _commandLineParameters)
        msgText = _DownloadMsgBoxText
    End Sub
    ''' <summary>
    ''' Stores settings and immediately starts the background check; any exception here is logged
    ''' through ErrLog and swallowed, so construction never throws.
    ''' </summary>
    Public Sub New(ByVal _UpdateURL As String, ByVal _myVersion As Integer, ByVal _localPath As String, ByVal _UpdateAvail As UpdateAvailableSub, Optional ByVal _commandLineParameters As String = "/SILENT")
        Try
            localPath = _localPath
            myVersion = _myVersion

            UpdateURL = _UpdateURL
            If _UpdateAvail Is Nothing Then
                updateAvailableHandler = AddressOf Me.DefaultUpdateAvailable
            Else
                updateAvailableHandler = _UpdateAvail
            End If

            commandLineParams = _commandLineParameters

            'Init background thread
            updateChkThread = New Threading.Thread(AddressOf updateCheck)
            ' As a background thread it does not keep the process alive when the application
            ' exits.
            updateChkThread.IsBackground = True
            updateChkThread.Name = "Update Check Thread"
            updateChkThread.Start()
        Catch ex As Exception
            ErrLog("stxUpdater.New: " & ex.Message, "")
        End Try
    End Sub
    Private Sub updateCheck()
        Try
            Dim start As Date = Now

            ' Polls once a second for up to ten seconds; the non-short-circuit And still evaluates
            ' both conditions each pass.
            While Now.Subtract(start) < New TimeSpan(0, 0, 10) And Not abortUpdate
                'Wait for 10 seconds so other stuff can catch-up
                Threading.Thread.Sleep(1000)
            End While

            If Shutdown Then Return

            'Get update information text
            updateInfo = getUpdateInfo(myVersion, UpdateURL)

            ' And binds tighter than Or, so this reads (forced and version differs) or version is
            ' newer. With myVersion 5: version 6 fires, version 4 fires only if forced, and
            ' version 5 never fires even when forced.
            If updateInfo.version <> -1 AndAlso (updateInfo.forced And Not updateInfo.version = myVersion Or updateInfo.version > myVersion) Then
                ' The handler runs on the check thread, not the UI thread.
                updateAvailableHandler.Invoke()
            End If
        Catch ex As Exception
            ErrLog("stxUpdater.updateCheck: " & ex.Message, "")
        End Try
    End Sub
    Public Sub DefaultUpdateAvailable()
        Dim rslt As MsgBoxResult = MsgBox(msgText, MsgBoxStyle.YesNo, "Temjin - Update")
        If rslt = MsgBoxResult.Yes Then
            ' With no delegates PerformUpdate shows frmUpdateProgress and runs the installer once
            ' the download finishes.
            PerformUpdate("Failed to download update!", Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Saves the failure text for client_DownloadFileCompleted, fills in default delegates, starts
    ''' the asynchronous download, then blocks in a message loop if it created the progress window.
    ''' </summary>
    Public Sub PerformUpdate(ByVal _failedMessage As String, ByVal progressDelegate As ProgressDelegate, ByVal completeDelegate As CompletedDelegate)
        failedString = _failedMessage

        Dim updateProgressWindow As frmUpdateProgress = Nothing

        'If no progress delegate is provided... set it up using frmUpdateProgress
        If progressDelegate Is Nothing Then
            updateProgressWindow = New frmUpdateProgress(Me)
            progressDelegate = AddressOf updateProgressWindow.updateProgressBar
        End If

        'If no completed delegate is assigned, then just do the default update
        If completeDelegate Is Nothing Then
            completeDelegate = AddressOf RunDownloadedUpdate
        End If

        ' Downloads from the installer address read from the info text, not from the UpdateURL
        ' field, and saves to localPath.
        DownloadFile(updateInfo.updateURL, localPath, progressDelegate, completeDelegate)

        If updateProgressWindow IsNot Nothing Then
            ' Application.Run keeps this thread pumping messages until the progress window closes.
            Application.Run(updateProgressWindow)
        End If
    End Sub

#Region "Update Info"
    ''' <summary>
    ''' Parses "key=value" lines; keys are matched case-insensitively and unknown keys are ignored.
    ''' Empty text, a line without "=", or a value that will not convert all end in version -1.
    ''' </summary>
    Public Shared Function getUpdateInfo(ByVal curVersion As Integer, ByVal updateURL As String) As UpdateInformation
        Dim ret As New UpdateInformation

        Try
            'Get update information from t'internet
            Dim textInfo As String = getWebPageAsString(updateURL)

            'If it is an actual text string, then process it into it's parts
            If textInfo <> String.Empty Then
                textInfo = textInfo.Replace(vbNullChar, "")

                ' Splitting on both CR and LF with empty entries removed copes with CRLF, LF-only
                ' and blank lines alike.
                Dim lines() As String = textInfo.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                For Each line As String In lines
                    Dim parts() As String = line.Split(New Char() {"="c}, 2)
                    Select Case parts(0).ToLower
                        Case "version"
                            ret.version = CType(parts(1), Int32)

                        Case "forced"
                            ret.forced = Convert.ToBoolean(parts(1))

                        Case "updateurl"
                            ret.updateURL = parts(1)

                        Case "changelog"
                            ret.changeLog = parts(1)

                        Case "news"
                            ret.news = parts(1)

                        Case "newsversion"
                            ret.newsVersion = parts(1)
                    End Select
                Next

                Return ret
            End If
        Catch
            ret.version = -1
            Return ret
        End Try

        ret.version = -1
        Return ret
    End Function
    ''' <summary>
    ''' Any failure (bad URL, network or HTTP error) yields String.Empty, which getUpdateInfo treats
    ''' as no information.
    ''' </summary>
    Private Shared Function getWebPageAsString(ByVal URL As String) As String
        Dim ret As String = String.Empty

        Try
            Dim nRequest As HttpWebRequest
            Dim nResponse As HttpWebResponse
            Dim reader As IO.StreamReader

            nRequest = HttpWebRequest.Create(URL)
            nResponse = nRequest.GetResponse

            reader = New IO.StreamReader(nResponse.GetResponseStream())
            Using reader
                ret = reader.ReadToEnd
            End Using
        Catch
        End Try

        Return ret
    End Function
#End Region
#Region "Timing"
    ''' <summary>
    ''' percent is a fraction from 0 to 1; the total time is extrapolated from the elapsed time.
    ''' With 30 s elapsed at 0.25, the total is 30 / 0.25 = 120 s, so 120 × 0.75 = 90 s remain. At 0
    ''' the division gives infinity and CInt throws.
    ''' </summary>
    Public Function GetTimeRemaining(ByVal percent As Double) As TimeSpan
        Dim elapsedTime As TimeSpan = Date.Now - downloadStartTime
        Return New TimeSpan(0, 0, CInt((elapsedTime.TotalSeconds / percent) * (1 - percent)))
    End Function
#End Region
#Region "Download"
    ''' <summary>
    ''' dest only decides which folder is created; the file is written to localPath, and
    ''' PerformUpdate passes localPath for both. Returns the WebClient, or Nothing if setup throws,
    ''' for example on a malformed URL.
    ''' </summary>
    Public Function DownloadFile(ByVal url As String, ByVal dest As String, ByVal progressDelegate As ProgressDelegate, ByVal completeDelegate As CompletedDelegate) As Net.WebClient
        Try
            'Make sure the path exists
            Dim folderPath As String = IO.Path.GetDirectoryName(dest)
            MakePath(folderPath)

            downloadStartTime = Date.Now


            ' The event handlers run later and reach the caller's delegates only through these
            ' fields, so a second download replaces them.
            progressCallback = progressDelegate
            completedCallback = completeDelegate

            Dim client As New Net.WebClient

            AddHandler client.DownloadProgressChanged, AddressOf client_DownloadProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf client_DownloadFileCompleted

            client.DownloadFileAsync(New Uri(url), localPath)
            progressDelegate.Invoke("Starting Download... 0%", 0)

            Return client
        Catch
            Return Nothing
        End Try
    End Function
    Private Sub client_DownloadProgressChanged(ByVal sender As Object, ByVal e As Net.DownloadProgressChangedEventArgs)
        Dim dblBytesReceived, dblTotalBytes, dblPercentage As Double
        dblBytesReceived = CDbl(e.BytesReceived)
        dblTotalBytes = CDbl(e.TotalBytesToReceive)
        ' 512 of 2048 bytes gives 25, shown as "Downloading... 25%" and passed on as 0.25.
        ' WebClient reports a total of -1 when the server sends no length, which makes the
        ' percentage negative.
        dblPercentage = dblBytesReceived / dblTotalBytes * 100

        progressCallback.Invoke("Downloading... " & Math.Truncate(dblPercentage).ToString & "%", (dblPercentage / 100))
    End Sub
    Private Sub client_DownloadFileCompleted(ByVal sender As Object, ByVal e As ComponentModel.AsyncCompletedEventArgs)
        ' "Download Complete" is reported even when the download failed or was cancelled; the
        ' checks below decide what follows.
        progressCallback.Invoke("Download Complete", 1)
        ' The completion delegate runs only after an error-free, uncancelled transfer that left a
        ' file at localPath; otherwise the text stored by PerformUpdate is shown.
        If e.Error Is Nothing AndAlso Not e.Cancelled AndAlso IO.File.Exists(localPath) Then
            completedCallback.Invoke()
        Else
            MsgBox(failedString, MsgBoxStyle.OkOnly, "Temjin - Update")
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Starts the downloaded file with the stored parameters ("/SILENT" by default) and then ends
    ''' this application.
    ''' </summary>
    Public Sub RunDownloadedUpdate()
        Process.Start(localPath, commandLineParams)
        Application.Exit()
    End Sub

#Region "Path Mgmt"
    ''' <summary>
    ''' Walks the path one backslash at a time, creating each missing prefix; "C:\A\B" gives "C:\",
    ''' then "C:\A\", then "C:\A\B". Only "\" counts as a separator.
    ''' </summary>
    Private Shared Sub MakePath(ByVal dirName As String)
        Dim tstr As String
        Dim more As Boolean = True
        tstr = String.Empty
        Do While more
            more = False
            If InStr(dirName, "\", vbBinaryCompare) > 0 Then
                more = True
                tstr = tstr & dirName.Substring(0, InStr(dirName, "\", vbBinaryCompare))
                dirName = dirName.Substring(InStr(dirName, "\", vbBinaryCompare))
                If Not IO.Directory.Exists(tstr) Then
                    IO.Directory.CreateDirectory(tstr)
                End If
            Else
                tstr = tstr & dirName
                If Not IO.Directory.Exists(tstr) Then
                    IO.Directory.CreateDirectory(tstr)
                End If
            End If
        Loop
    End Sub
#End Region
#Region "Dispose Pattern"
    Private disposed As Boolean
    ''' <summary>
    ''' When disposing, it stops the check thread before it reaches the server; disposed is set on
    ''' every call, so the work runs at most once.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Check to see if Dispose has already been called.
        If Not Me.disposed Then
            ' If disposing equals true, dispose all managed 
            ' and unmanaged resources.
            If disposing Then
                Shutdown = True     'Begin shutdown process

                ' Lets pending window messages run before the thread's state is checked.
                Application.DoEvents()
                If updateChkThread.IsAlive Then abortUpdate = True
            End If
        End If
        disposed = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
