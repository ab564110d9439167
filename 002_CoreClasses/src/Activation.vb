Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' Drives licence activation at start-up: it loads an encrypted key file tied to this machine,
''' decides from its trial, expiry, clock and hardware flags whether to ask an activation server,
''' and falls back to the registration form when a check fails. Activated is the entry point; it
''' uses getkeyFile and LoadKeyFile, sends requests through ActivationClient, and routes bad
''' outcomes to RegBox, CheckServerError or SetInTrialProblem. ProcessReturn interprets server
''' actions and records the latest one as ErrorType through WriteKeyFile or WriteKeyFileString.
''' KeyFile, RegBox, frmSplash, ActivationInfo, KeyFileLoc and the [Global] values are shared rather
''' than per instance, so a constructor must run before Activated or any Shared method that reads
''' them.
''' </summary>
Public Class Activation

    ''' <summary>
    ''' Base folder for the activation log, built from the machine-wide application data folder plus
    ''' a fixed suffix; as a field initialiser it is ready before either constructor body runs.
    ''' </summary>
    Public ReadOnly appData As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & StringTable.Lookup(82485609)

    ''' <summary>
    ''' Stores the product identity in shared state, then sets up logging and a default server list;
    ''' any failure in that setup only turns logging off, so construction itself does not fail.
    ''' </summary>
    Public Sub New(ByVal productName As String, ByVal TrialProductID As Integer, ByVal FullProductID As Integer)

        [Global].productName = productName
        [Global].TrialProductID = TrialProductID
        [Global].FullProductID = FullProductID
        ' RegBox is shared, so every later dialog, error view and ProcessReturn case works on this
        ' one form instance.
        RegBox = New frmRegister   'Create a new instance of this form.

        Try
            ' ActivationInfo gathers the machine details that ReturnNewActString and the Activate
            ' requests later read, so it must exist before any server call.
            AppStart = Date.Now
            ActivationInfo = New ActInfo 'Get all the info
            ' The log sub-folder is created first because the FileStream below cannot create
            ' missing directories.
            If Not Directory.Exists(appData & StringTable.Lookup(82486243)) Then
                FileSystem.MkDir(appData & StringTable.Lookup(82486243))

            End If

            ' FileMode.Create truncates any earlier log, so each run starts a fresh file;
            ' FileShare.ReadWrite lets other readers open it while the program holds it.
            applog = New FileStream(appData & StringTable.Lookup(82486167), FileMode.Create,
                                        FileAccess.Write, FileShare.ReadWrite)
            ' ErrLog presumably checks this flag, so it is set only after the stream has opened.
            LogAvailable = True
            ErrLog(StringTable.Lookup(82486155), StringTable.Lookup(82486111)) 'Log start
            ' Two hosts, each on port 80 and port 63016, give four entries; the second constructor
            ' replaces this list entirely.
            Try 'Add active servers locations
                ServerList.Add(New ConnectionInfo(StringTable.Lookup(82486131), 80))
                ServerList.Add(New ConnectionInfo(StringTable.Lookup(82486131), 63016))
                ServerList.Add(New ConnectionInfo(StringTable.Lookup(82486038), 80))
                ServerList.Add(New ConnectionInfo(StringTable.Lookup(82486038), 63016))
            Catch ex As Exception
                ErrLog(StringTable.Lookup(82486029) & ex.Message, StringTable.Lookup(82486111))
            End Try
        Catch
            ' Reached when the folder, stream or first log write fails; the object is still
            ' usable, just without a log.
            LogAvailable = False 'Something failed

        End Try

    End Sub

    ''' <summary>
    ''' The start-up call of the program: appID is the program's name for the buy-link registry
    ''' lookup (with isRegNowApp), serverURLs lists the activation servers separated by ";" (a URL
    ''' without a port stands for ports 80 and 63016 of its host), the key file is keyFileName in
    ''' keyFileFolder, and useLog False turns the activation log off.
    ''' </summary>
    Public Sub New(ByVal appID As String, ByVal TrialProductID As Integer, ByVal FullProductID As Integer, ByVal productName As String, ByVal RegIcon As Icon, ByVal serverURLs As String, ByVal keyFileFolder As String, ByVal keyFileName As String, ByVal splash As Form, ByVal isRegNowApp As Boolean, ByVal useLog As Boolean)
        ' The base constructor runs first, so the log file is already opened and its start entry
        ' written even when useLog is False below.
        Me.New(productName, TrialProductID, FullProductID)
        AppName = appID
        _RegIcon = RegIcon
        SplashScreen = splash
        KeyFileLocation = keyFileFolder & keyFileName
        IS_REG_NOW_APP = isRegNowApp
        ' Only switches logging off after the fact; the stream opened by the base constructor
        ' stays open.
        If Not useLog Then LogAvailable = False

        ' Discards the four default servers the base constructor added and rebuilds the list from
        ' serverURLs.
        ServerList = New List(Of ConnectionInfo)
        For Each url As String In serverURLs.Split(";"c)
            Dim server As New Uri(url.Trim())
            If server.IsDefaultPort Then
                ServerList.Add(New ConnectionInfo(server.Host, 80))
                ServerList.Add(New ConnectionInfo(server.Host, 63016))
            Else
                ServerList.Add(New ConnectionInfo(server.Host, server.Port))
            End If
        Next
    End Sub

    ''' <summary>The page whose HTTP 200 tells that the activation servers can be reached.</summary>
    Public Property ConnectivityCheckURL() As String
        Get
            Return [Global].checkURL
        End Get
        Set(ByVal value As String)
            [Global].checkURL = value
        End Set
    End Property

    ''' <summary>True unless a full-licence key file is loaded.</summary>
    Public ReadOnly Property isTrial() As Boolean
        Get
            Return KeyFile Is Nothing OrElse KeyFile.istrial
        End Get
    End Property

    ''' <summary>Shows the trial notice (time left, buy, enter a full serial).</summary>
    Public Sub showContinueTrial()
        Dim newform As New TrialNoticeForm
        newform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wraps the shared server list, so setting it affects every Activation instance and the
    ''' ActivationClient calls that read [Global].serverList.
    ''' </summary>
    Public Property ServerList() As List(Of ConnectionInfo)
        Get
            Return [Global].serverList
        End Get
        Set(ByVal value As List(Of ConnectionInfo))
            [Global].serverList = value
        End Set
    End Property

    ''' <summary>
    ''' Returns an empty string, not Nothing, when no key file is loaded, so callers can compare it
    ''' without a null check.
    ''' </summary>
    Public ReadOnly Property Serial() As String
        Get
            If KeyFile IsNot Nothing Then 'Return the serial (if activated)
                Return KeyFile.Serial
            Else
                Return String.Empty
            End If

        End Get
    End Property

    ''' <summary>
    ''' Full path of the encrypted key file that getkeyFile, LoadKeyFile and WriteKeyFile all read
    ''' or overwrite.
    ''' </summary>
    Public Property KeyFileLocation() As String
        Get

            Return KeyFileLoc
        End Get
        Set(ByVal value As String)
            KeyFileLoc = value
        End Set
    End Property

    ''' <summary>
    ''' Shared, so it can be used without constructing Activation; it only delegates to DriveID.
    ''' </summary>
    Public Shared ReadOnly Property VolumeSerialNumber(ByVal drivename As String) As String


        Get
            Return DriveID.getDriveSerial(drivename) 'Compatibility kept
        End Get
    End Property

    ''' <summary>
    ''' Exposes the machine details collected in the constructor; it is the same object used to
    ''' build activation strings.
    ''' </summary>
    Public ReadOnly Property WMI() As ActInfo
        'Gets system info


        Get
            Return ActivationInfo
        End Get
    End Property

    Public Property BuyURL() As String
        'Get or set url for buy link

        Get
            Return [Global].BuyURL
        End Get
        Set(ByVal value As String)
            [Global].BuyURL = value
        End Set
    End Property


    ''' <summary>
    ''' Icon for the registration form, held in shared state so the form can pick it up.
    ''' </summary>
    Public Property _RegIcon() As Icon
        Get
            Return [Global]._RegIcon
        End Get
        Set(ByVal value As Icon)
            [Global]._RegIcon = value
        End Set
    End Property

    ''' <summary>
    ''' The splash form is shown at the start of Activated and closed on every path that returns
    ''' from it.
    ''' </summary>
    Public Property SplashScreen() As Form
        Get
            Return frmSplash
        End Get
        Set(ByVal value As Form)
            frmSplash = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True when the program may run, as full licence, valid trial or after the user
    ''' completes the registration form, and False when the user cancels it. Dialogs are modal, so
    ''' this blocks until the user answers.
    ''' </summary>
    Public Function Activated() As Boolean
        If frmSplash IsNot Nothing Then frmSplash.Show()

        'try loading keyfile

        If getkeyFile() Then

            'check if fullyactivated

            If KeyFile.istrial Then 'Is a Trial version
                ' Trial branch: a clock moved back is checked before expiry, because a rolled-back
                ' clock could make an expired trial look current.
                ErrLog(StringTable.Lookup(82486056), StringTable.Lookup(82486006))
                If KeyFile.isTimeTraveler() Then 'Time travel detected
                    ErrLog(StringTable.Lookup(82485990), StringTable.Lookup(82486006))
                    ' The request is the fixed prefix followed by UID, serial, activation code,
                    ' TrialProductID and trial start date, joined with the field separator that
                    ' getAction and LoadKeyFile also split on.
                    Dim result As serverResponse = ActivationClient.Activate(StringTable.Lookup(82485992) & ActivationInfo.UID & StringTable.Lookup(82485914) & KeyFile.Serial & StringTable.Lookup(82485914) & KeyFile.ActivationCode & StringTable.Lookup(82485914) & TrialProductID & StringTable.Lookup(82485914) & KeyFile.trialStartdate.ToString)
                    ' Anything other than ActivationOK, including ServerNotFound, counts as a
                    ' failure here; so with a rolled-back clock the server must confirm the trial
                    ' for the run to continue.
                    If result <> serverResponse.ActivationOK Then
                        If frmSplash IsNot Nothing Then frmSplash.Close()
                        ErrLog(StringTable.Lookup(82485890) & result.ToString & StringTable.Lookup(82485945), StringTable.Lookup(82486006))
                        ' True records the clock problem in the key file, which also keeps
                        ' LastRunDate from being refreshed on that save.
                        SetInTrialProblem(True)
                        ' The user may now enter a full serial; if the key file is still a trial
                        ' afterwards, the trial notice is shown before continuing.
                        If RegBox.ShowDialog = DialogResult.OK Then
                            If frmSplash IsNot Nothing Then frmSplash.Close()
                            If KeyFile.istrial Then
                                Dim newform As New TrialNoticeForm


                                newform.ShowDialog()

                            End If

                            ErrLog(StringTable.Lookup(82485830), StringTable.Lookup(82486006))

                            If frmSplash IsNot Nothing Then frmSplash.Close()

                            Return True
                        Else
                            ErrLog(StringTable.Lookup(82485873), StringTable.Lookup(82486006))
                            If frmSplash IsNot Nothing Then frmSplash.Close()

                            Return False
                        End If

                    Else
                        ' The server accepted the trial despite the clock check, so the run
                        ' continues as a normal trial.
                        ErrLog(StringTable.Lookup(82485780), StringTable.Lookup(82486006))
                        If frmSplash IsNot Nothing Then frmSplash.Close()
                        If KeyFile.istrial Then
                            Dim newform As New TrialNoticeForm


                            newform.ShowDialog()

                        End If


                        If frmSplash IsNot Nothing Then frmSplash.Close()

                        Return True

                    End If
                Else 'time was not traveled, will check expiration date
                    ErrLog(StringTable.Lookup(82485813), StringTable.Lookup(82486006))
                    ' Expiry is only checked when no clock roll-back was found.
                    If KeyFile.Expired() Then
                        ErrLog(StringTable.Lookup(82485796), StringTable.Lookup(82486006))
                        If frmSplash IsNot Nothing Then frmSplash.Close()
                        ' False marks the key file as expired; the trial option is then hidden in
                        ' the registration form.
                        SetInTrialProblem(False)
                        If RegBox.ShowDialog = DialogResult.OK Then
                            If frmSplash IsNot Nothing Then frmSplash.Close()


                            If KeyFile.istrial Then
                                Dim newform As New TrialNoticeForm


                                newform.ShowDialog()

                            End If

                            ErrLog(StringTable.Lookup(82486728), StringTable.Lookup(82486006))
                            If frmSplash IsNot Nothing Then frmSplash.Close()

                            Return True
                        Else
                            ErrLog(StringTable.Lookup(82485873), StringTable.Lookup(82486006))
                            If frmSplash IsNot Nothing Then frmSplash.Close()

                            Return False
                        End If
                    Else 'Trial not expired, will proceed to check with the server if everything is ok
                        ErrLog(StringTable.Lookup(82486755), StringTable.Lookup(82486006))
                        ' A trial that is neither expired nor clock-shifted is still confirmed
                        ' with the server when one can be reached.
                        If ActivationClient.IsInternetAvailable() Then 'Internet is OK
                            ErrLog(StringTable.Lookup(82486662), StringTable.Lookup(82486006))
                            Dim result As serverResponse = ActivationClient.Activate(StringTable.Lookup(82485992) & ActivationInfo.UID & StringTable.Lookup(82485914) & KeyFile.Serial & StringTable.Lookup(82485914) & KeyFile.ActivationCode & StringTable.Lookup(82485914) & TrialProductID & StringTable.Lookup(82485914) & KeyFile.trialStartdate.ToString)
                            If result = serverResponse.ActivationOK Then 'Server reply is ok.
                                ErrLog(StringTable.Lookup(82486665), StringTable.Lookup(82486006))
                                If frmSplash IsNot Nothing Then frmSplash.Close()
                                If KeyFile.istrial Then
                                    Dim newform As New TrialNoticeForm


                                    newform.ShowDialog()

                                End If

                                If frmSplash IsNot Nothing Then frmSplash.Close()

                                Return True
                            ElseIf result = serverResponse.ServerNotFound Then 'Server is down
                                ErrLog(StringTable.Lookup(82486614), StringTable.Lookup(82486006))
                                If frmSplash IsNot Nothing Then frmSplash.Close()
                                Return CheckServerError()
                            Else 'Bad response from the server, show register form and let the user try again
                                ErrLog(StringTable.Lookup(82486638) & result.ToString & StringTable.Lookup(82485945), StringTable.Lookup(82486006))
                                ' Any reply besides OK or not-found, such as a disabled key, sends
                                ' the user to the registration form to retry or enter a serial.
                                If RegBox.ShowDialog = DialogResult.OK Then 'Whatever option was selected it will result in an ok
                                    ErrLog(StringTable.Lookup(82486728), StringTable.Lookup(82486006))
                                    If frmSplash IsNot Nothing Then frmSplash.Close()
                                    If KeyFile.istrial Then
                                        Dim newform As New TrialNoticeForm


                                        newform.ShowDialog()

                                    End If
                                    If frmSplash IsNot Nothing Then frmSplash.Close()

                                    Return True
                                Else
                                    ErrLog(StringTable.Lookup(82485873), StringTable.Lookup(82486006))
                                    If frmSplash IsNot Nothing Then frmSplash.Close()

                                    Return False
                                End If
                            End If
                        Else
                            ' No internet: the outcome again depends on the ErrorType saved in the
                            ' key file.
                            ErrLog(StringTable.Lookup(82486558), StringTable.Lookup(82486006))
                            If frmSplash IsNot Nothing Then frmSplash.Close()
                            Return CheckServerError()
                        End If
                    End If
                End If

            Else
                ' Full-licence branch.
                ErrLog(StringTable.Lookup(82486579), StringTable.Lookup(82486006))
                ' A hardware change sends a secondary activation; this branch has no Return of its
                ' own, so it continues to the shared close and Return False at the end.
                If KeyFile.hasHardwareChanged Then 'System hardware is different from the hardware that was installed on, will issue a secondary activation
                    ErrLog(StringTable.Lookup(82486480), StringTable.Lookup(82486006))
                    SecondaryActivation()
                Else
                    ErrLog(StringTable.Lookup(82486517), StringTable.Lookup(82486006))
                    If ActivationClient.IsInternetAvailable() Then 'Will check the server for cancellation of the license
                        ErrLog(StringTable.Lookup(82486662), StringTable.Lookup(82486006))
                        ' Same request layout as the trial check, but with FullProductID and
                        ' without a trial start date field.
                        Dim result As serverResponse = ActivationClient.Activate(StringTable.Lookup(82485992) & ActivationInfo.UID & StringTable.Lookup(82485914) & KeyFile.Serial & StringTable.Lookup(82485914) & KeyFile.ActivationCode & StringTable.Lookup(82485914) & FullProductID)
                        ' ServerNotFound is treated like success for a full licence, so an offline
                        ' server does not lock out a paid user.
                        If result = serverResponse.ActivationOK Or result = serverResponse.ServerNotFound Then 'No problem with the server reply
                            ErrLog(StringTable.Lookup(82486500), StringTable.Lookup(82486006))
                            If frmSplash IsNot Nothing Then frmSplash.Close()

                            Return True

                        Else 'Activation failed, user advised to try again


                            ErrLog(StringTable.Lookup(82486417) & result.ToString & StringTable.Lookup(82485945), StringTable.Lookup(82486006))
                            If RegBox.ShowDialog = DialogResult.OK Then
                                ErrLog(StringTable.Lookup(82486728), StringTable.Lookup(82486006))
                                If frmSplash IsNot Nothing Then frmSplash.Close()
                                If KeyFile.istrial Then
                                    Dim newform As New TrialNoticeForm


                                    newform.ShowDialog()

                                End If

                                If frmSplash IsNot Nothing Then frmSplash.Close()

                                Return True
                            Else
                                ErrLog(StringTable.Lookup(82485873), StringTable.Lookup(82486006))
                                If frmSplash IsNot Nothing Then frmSplash.Close()

                                Return False
                            End If

                        End If
                    Else
                        ' Without internet, a full licence runs without any server check.
                        ErrLog(StringTable.Lookup(82486401), StringTable.Lookup(82486006))
                        ErrLog(StringTable.Lookup(82486500), StringTable.Lookup(82486006))
                        If frmSplash IsNot Nothing Then frmSplash.Close()
                        Return True

                    End If
                End If
            End If
        Else 'No Keyfile, first time run in this computer

            ' getkeyFile returned False: no file, a file that fails to decrypt or parse, or an
            ' empty serial all land here.
            ErrLog(StringTable.Lookup(82486451), StringTable.Lookup(82486006))
            If frmSplash IsNot Nothing Then frmSplash.Close()
            ErrLog(StringTable.Lookup(82486383), StringTable.Lookup(82486006))
            ' The registration form is where a trial or full serial is requested; ProcessReturn
            ' fills KeyFile from the server reply while it is open.
            Dim result As DialogResult = RegBox.ShowDialog
            If result = DialogResult.OK Then
                ' Compares the shared productID with TrialProductID to decide whether the trial
                ' notice applies to what was just registered.
                If productID = TrialProductID Then

                    Dim newform As New TrialNoticeForm


                    newform.ShowDialog()

                End If

                ErrLog(StringTable.Lookup(82486284) & productName & StringTable.Lookup(82486225), StringTable.Lookup(82486006))
                If frmSplash IsNot Nothing Then frmSplash.Close()
                Return True
            Else
                ErrLog(StringTable.Lookup(82487235), StringTable.Lookup(82486006))
                If frmSplash IsNot Nothing Then frmSplash.Close()

                Return False
            End If


        End If
        ' Reached only after the hardware-change branch.
        If frmSplash IsNot Nothing Then frmSplash.Close()
        Return False
    End Function

    ''' <summary>
    ''' Used when the server cannot be reached: if the stored ErrorType, compared in lower case,
    ''' equals the accepted status text, the run continues; otherwise the stored error is replayed
    ''' through ProcessReturn and the registration form opens.
    ''' </summary>
    Private Shared Function CheckServerError() As Boolean

        'Check what was the server error.
        If KeyFile.ErrorType.ToLower = StringTable.Lookup(82487264) Then
            ErrLog(StringTable.Lookup(82487189), StringTable.Lookup(82487175))
            If frmSplash IsNot Nothing Then frmSplash.Close()
            If KeyFile.istrial Then
                Dim newform As New TrialNoticeForm


                newform.ShowDialog()

            End If

            Return True
        Else
            ErrLog(StringTable.Lookup(82487217) & KeyFile.ErrorType.ToString & StringTable.Lookup(82485945), StringTable.Lookup(82487175))

            ' ErrorType holds the action text that WriteKeyFileString stored, so passing it as
            ' both data and action makes ProcessReturn take the same Select Case branch as when
            ' the server first sent it; with stream Nothing no stream is closed.
            ProcessReturn(KeyFile.ErrorType, KeyFile.ErrorType, Nothing) 'Show error box
            ' The user can still recover offline-blocked runs by completing the form.
            If RegBox.ShowDialog = DialogResult.OK Then
                ErrLog(StringTable.Lookup(82486728), StringTable.Lookup(82487175))
                If frmSplash IsNot Nothing Then frmSplash.Close()

                If KeyFile.istrial Then
                    Dim newform As New TrialNoticeForm


                    newform.ShowDialog()

                End If
                Return True
            Else
                ErrLog(StringTable.Lookup(82485873), StringTable.Lookup(82487175))
                Return False
            End If


        End If


    End Function

    ''' <summary>
    ''' Reports the new hardware to the server using the product ID that matches the current licence
    ''' type; KeyFile is not updated from the reply.
    ''' </summary>
    Private Shared Sub SecondaryActivation()
        'perform a secondary activation if the hardware has changed
        Dim tmprid As Integer
        If KeyFile.istrial Then
            tmprid = TrialProductID
        Else
            tmprid = FullProductID
        End If

        ' Builds the full hardware report with a fixed value in the "found out" field and the
        ' default CustomerID of -1.
        ActivationClient.Activate(ReturnNewActString(KeyFile.Serial, StringTable.Lookup(82487200), tmprid)) 'Server response is not saved here

    End Sub

    ''' <summary>
    ''' Derives the primary key (first False) or IV (first True) for the key file from the system
    ''' drive serial, the Windows product ID and the product name, so a file copied to another
    ''' machine or product cannot be decrypted with it.
    ''' </summary>
    Private Shared Function SavedkeyFilePath(ByVal first As Boolean) As Byte()

        'will combine 2 storage location on hardware identifier 2 is quite unliely to change by the user

        Dim unique As String = DriveID.getDriveSerial(Path.GetPathRoot((Environment.GetFolderPath(Environment.SpecialFolder.System))))

        ' The Windows product ID is what separates this derivation from SavedkeyFilePath2.
        unique &= ActivationInfo.WindowsProductID

        ' Wrapping productName between fixed strings keeps keys distinct per product on the same
        ' machine.
        unique &= StringTable.Lookup(82487135) & productName & StringTable.Lookup(82487111)
        If first Then
            Return Cipher.DeriveBytes(unique, Cipher.CipherMode.IV)
        Else
            Return Cipher.DeriveBytes(unique, Cipher.CipherMode.Key)
        End If

    End Function

    ''' <summary>
    ''' Fallback key and IV that use the Desktop folder path instead of the Windows product ID;
    ''' LoadKeyFile tries it only after the primary derivation fails.
    ''' </summary>
    Private Shared Function SavedkeyFilePath2(ByVal first As Boolean) As Byte()

        'will combine 2 storage location on hardware identifier 2 is quite unliely to change by the user

        Dim unique As String = DriveID.getDriveSerial(Path.GetPathRoot((Environment.GetFolderPath(Environment.SpecialFolder.System))))

        ' The Desktop path depends on the user profile, so this derivation differs between users
        ' on the same machine.
        unique &= Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        unique &= StringTable.Lookup(82487135) & productName & StringTable.Lookup(82487111)
        If first Then
            Return Cipher.DeriveBytes(unique, Cipher.CipherMode.IV)
        Else
            Return Cipher.DeriveBytes(unique, Cipher.CipherMode.Key)
        End If

    End Function


    ''' <summary>
    ''' Flags the key file with a trial problem, saves it and blocks the trial option in the
    ''' registration form; first True means clock roll-back, False means expiry or a server-reported
    ''' trial end.
    ''' </summary>
    Private Shared Sub SetInTrialProblem(ByVal first As Boolean)
        'If the trial has expired or time travel was detected by the system, this function will disable further trial activations using that method
        Try
            ' ActivationProblem and ErrorType are both persisted by WriteKeyFile, so the block
            ' survives restarts.
            KeyFile.ActivationProblem = True
            If first Then
                ' This value also tells WriteKeyFile to keep the old LastRunDate instead of
                ' today's date.
                KeyFile.ErrorType = StringTable.Lookup(82487165)
            Else
                KeyFile.ErrorType = StringTable.Lookup(82487150)
            End If

            WriteKeyFile(KeyFile)
            ' Option1 is hidden and disabled so no new trial can be started from this form.
            RegBox.Option1.Visible = False
            RegBox.Option1.Enabled = False
            RegBox.HasTrialProblem()
            MsgBox(StringTable.Lookup(82487059) & productName & StringTable.Lookup(82487048))
        Catch ex As Exception
            ' Any failure, such as KeyFile being Nothing, is only logged; the caller still goes on
            ' to show the form.
            ErrLog(StringTable.Lookup(82486917) & ex.Message, StringTable.Lookup(82486921))
        End Try


    End Sub

    ''' <summary>
    ''' Loads KeyFile and returns True only when the file exists, decrypts, parses and holds a
    ''' non-empty serial; every False path leaves Activated in its first-run branch.
    ''' </summary>
    Private Shared Function getkeyFile() As Boolean


        ErrLog(StringTable.Lookup(82486951), StringTable.Lookup(82486861))
        If File.Exists(KeyFileLoc) Then

            ErrLog(StringTable.Lookup(82486905), StringTable.Lookup(82486861))
            KeyFile = LoadKeyFile()

            If KeyFile Is Nothing Then
                ErrLog(StringTable.Lookup(82486795), StringTable.Lookup(82486861))
                Return False
            End If
            ' A parsed file always sets Serial from split text, so this guards against a
            ' KeyFileType whose Serial was never set.
            If KeyFile.Serial Is Nothing Then
                ErrLog(StringTable.Lookup(82491846), StringTable.Lookup(82486861))
                Return False
            End If
            If KeyFile.Serial <> String.Empty Then
                ErrLog(StringTable.Lookup(82491790), StringTable.Lookup(82486861))
                Return True
            Else
                ErrLog(StringTable.Lookup(82486795), StringTable.Lookup(82486861))
                Return False

            End If
        Else
            ErrLog(StringTable.Lookup(82491820), StringTable.Lookup(82486861))
            Return False
        End If

    End Function


    ''' <summary>
    ''' Returns the text before the first field separator, or the whole string when there is none;
    ''' for "A&lt;sep&gt;B&lt;sep&gt;C" it returns "A".
    ''' </summary>
    Public Shared Function getAction(ByVal data As String) As String
        'This will try to get the action part of a string sent by the server
        If data.Contains(StringTable.Lookup(82485914)) Then
            Dim splitter() As String = Split(data, StringTable.Lookup(82485914))
            Return splitter(0)
        End If

        Return data
    End Function

    ''' <summary>
    ''' Reads, decrypts and parses the key file into a KeyFileType, returning Nothing on a missing
    ''' file, failed decryption, empty text, wrong field count or any conversion error.
    ''' </summary>
    Private Shared Function LoadKeyFile() As KeyFileType

        Try
            If File.Exists(KeyFileLoc) Then
                Dim temp As String
                ' Reads the whole file as text; WriteKeyFile writes it as one encrypted line.
                temp = My.Computer.FileSystem.ReadAllText(KeyFileLoc)



                Dim secondary As Boolean
                Try

                    ErrLog(StringTable.Lookup(82491768), StringTable.Lookup(82491654))
                    ' Primary attempt with the product-ID-based key; Decrypt throwing moves on to
                    ' the fallback key.
                    temp = Cipher.Decrypt(temp, SavedkeyFilePath(False), SavedkeyFilePath(True), Nothing)
                    ErrLog(StringTable.Lookup(82491700), StringTable.Lookup(82491654))


                Catch
                    ErrLog(StringTable.Lookup(82491609), StringTable.Lookup(82491654))
                    Try
                        ' If both derivations fail, the file is treated as absent and Nothing is
                        ' returned.
                        temp = Cipher.Decrypt(temp, SavedkeyFilePath2(False), SavedkeyFilePath2(True), Nothing)

                        ' Remembers that the fallback key worked so the file can be rewritten with
                        ' the primary key below.
                        secondary = True
                        ErrLog(StringTable.Lookup(82491541), StringTable.Lookup(82491654))
                    Catch ex2 As Exception
                        Return Nothing
                    End Try
                End Try
                If temp.Length < 1 Then
                    Return Nothing
                End If
                temp = temp
                ' Binary comparison splits on the exact separator characters with no case folding.
                Dim splitter() As String = Split(temp, StringTable.Lookup(82485914), , CompareMethod.Binary)
                ' The file must have exactly eight fields: serial, MAC list, activation code,
                ' ErrorType, problem flag, trial flag, trial start date, last run date. Any other
                ' count, such as seven from a truncated file, is rejected.
                If splitter.Length = 8 Then
                    Dim mykeyfileLoad As New KeyFileType
                    mykeyfileLoad.Serial = splitter(0)

                    ' MAC addresses are split on "*" when read, while WriteKeyFile joins them with
                    ' the list separator lookup.
                    mykeyfileLoad.MACaddresses = splitter(1).Split("*"c)
                    mykeyfileLoad.ActivationCode = splitter(2)
                    mykeyfileLoad.ErrorType = splitter(3)
                    ' CBool and CDate throw on malformed text; the outer Catch turns that into
                    ' Nothing.
                    mykeyfileLoad.ActivationProblem = CBool(splitter(4))
                    mykeyfileLoad.istrial = CBool(splitter(5))
                    ' For a full licence this field holds the date the file was last written,
                    ' since WriteKeyFile stores today's date there.
                    mykeyfileLoad.trialStartdate = CDate(splitter(6))
                    mykeyfileLoad.LastRunDate = CDate(splitter(7))
                    ' Re-saving with WriteKeyFile moves the file to the primary key, so the
                    ' fallback is needed at most once after a change such as a new Windows product
                    ' ID.
                    If secondary Then
                        ErrLog(StringTable.Lookup(82491558), StringTable.Lookup(82491654))
                        WriteKeyFile(mykeyfileLoad)
                    End If
                    Return mykeyfileLoad
                Else ' We received a invalid file content

                    Return Nothing
                End If

            Else
                Return Nothing
            End If


        Catch ex As Exception
            ' Only the message is logged; the caller sees Nothing, the same as for a missing file.
            ErrLog(ex.Message, StringTable.Lookup(82491654))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the full hardware report sent to the server: the fixed prefix, then UID, serial,
    ''' product ID, OS, RAM, language, CPU, video, foundout, CPU speed, MAC list, HDD, IP, version,
    ''' CustomerID and affiliate, sixteen values joined by the field separator. Serial is only read.
    ''' </summary>
    Public Shared Function ReturnNewActString(ByRef Serial As String, ByVal foundout As String, ByVal productID As String, Optional ByVal CustomerID As Integer = -1) As String


        'This will return the new activation string

        Dim actstr As String = StringTable.Lookup(82491500) & ActivationInfo.UID & StringTable.Lookup(82485914) & Serial & StringTable.Lookup(82485914) & productID & StringTable.Lookup(82485914) & ActivationInfo.OS & StringTable.Lookup(82485914) & ActivationInfo.RAM & StringTable.Lookup(82485914) & ActivationInfo.Language & StringTable.Lookup(82485914) & ActivationInfo.CPU & StringTable.Lookup(82485914) & ActivationInfo.Video & StringTable.Lookup(82485914) & foundout & StringTable.Lookup(82485914) & ActivationInfo.CPUmaxSpeed & StringTable.Lookup(82485914) & String.Join(StringTable.Lookup(82485392), ActivationInfo.mac) & StringTable.Lookup(82485914) & ActivationInfo.HDD & StringTable.Lookup(82485914) & ActivationInfo.IP & StringTable.Lookup(82485914) & ActivationInfo.CurrentVersionSTX & StringTable.Lookup(82485914) & CustomerID & StringTable.Lookup(82485914) & ActivationInfo.Affiliate
        Return actstr
    End Function

    ''' <summary>
    ''' Disables Option1 and selects Option2, leaving serial entry as the route the form offers.
    ''' </summary>
    Public Shared Sub DisableNewTrial()
        RegBox.Option1.Enabled = False
        RegBox.Option2.Checked = True
    End Sub


    ''' <summary>
    ''' Serialises the key file into its eight fields, encrypts with the primary key and IV, and
    ''' overwrites the file at KeyFileLoc; returns False on any failure and logs it.
    ''' </summary>
    Public Shared Function WriteKeyFile(ByVal myKeyFile As KeyFileType) As Boolean


        Try

            Dim fileToWrite As String = String.Empty

            Try 'prepare the string with all keyfile content

                ' The seventh field is today's date for a full licence but the stored trial start
                ' for a trial, so a trial's start date is preserved across saves.
                If Not myKeyFile.istrial Then


                    fileToWrite = myKeyFile.Serial & StringTable.Lookup(82485914) & String.Join(StringTable.Lookup(82485392), myKeyFile.MACaddresses) & StringTable.Lookup(82485914) & myKeyFile.ActivationCode & StringTable.Lookup(82485914) & myKeyFile.ErrorType & StringTable.Lookup(82485914) & myKeyFile.ActivationProblem & StringTable.Lookup(82485914) & myKeyFile.istrial & StringTable.Lookup(82485914) & CStr(Today)
                Else
                    fileToWrite = myKeyFile.Serial & StringTable.Lookup(82485914) & String.Join(StringTable.Lookup(82485392), myKeyFile.MACaddresses) & StringTable.Lookup(82485914) & myKeyFile.ActivationCode & StringTable.Lookup(82485914) & myKeyFile.ErrorType & StringTable.Lookup(82485914) & myKeyFile.ActivationProblem & StringTable.Lookup(82485914) & myKeyFile.istrial & StringTable.Lookup(82485914) & CStr(myKeyFile.trialStartdate)

                End If

            Catch ex As Exception
                ' A failure while building the text, such as MACaddresses being Nothing, returns
                ' before the existing file is touched.
                Return False ' something very bad happened
            End Try
            ' Unless the clock-problem status is set, LastRunDate becomes today on each save,
            ' which is what a later roll-back check can compare against.
            If myKeyFile.ErrorType <> StringTable.Lookup(82487165) Then
                fileToWrite &= StringTable.Lookup(82485914) & CStr(Today) 'Save with last date ran changed
            Else
                fileToWrite &= StringTable.Lookup(82485914) & CStr(myKeyFile.LastRunDate)
            End If
            ' Always encrypts with SavedkeyFilePath, never the fallback, which is why LoadKeyFile
            ' re-saves files read with the fallback key.
            fileToWrite = Cipher.Encrypt(fileToWrite, SavedkeyFilePath(False), SavedkeyFilePath(True))

            ' OpenMode.Output creates or truncates the file; PrintLine adds a line break after the
            ' encrypted text.
            FileOpen(1, KeyFileLoc, OpenMode.Output)
            PrintLine(1, fileToWrite)
            FileClose(1)

            Return True

        Catch ex As Exception
            ErrLog(StringTable.Lookup(82491422) & ex.Message, StringTable.Lookup(82491451))
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Maps one server action string to a serverResponse, updating KeyFile and the registration
    ''' form as a side effect; data holds the full reply and action its first field as from
    ''' getAction.
    ''' </summary>
    Public Shared Function ProcessReturn(ByVal data As String, ByVal action As String, ByVal stream As NetworkStream) As serverResponse

        'In here goes the client re-action to the server response

        Dim splitter() As String = Split(data, StringTable.Lookup(82485914), , CompareMethod.Binary)

        Dim cmdtext As String

        ' Branches compare against the action text exactly, so case or spacing differences fall to
        ' Case Else.
        Select Case action

            Case StringTable.Lookup(82492374)
                ErrLog(StringTable.Lookup(82492379), StringTable.Lookup(82492414))
                If frmSplash IsNot Nothing Then frmSplash.Close()
                ' Storing the action as ErrorType lets CheckServerError replay this same branch on
                ' a later offline run.
                WriteKeyFileString(StringTable.Lookup(82492374))

                RegBox.txterror.Text = StringTable.Lookup(82492392)
                setErrorMode()
                DisableNewTrial()
                RegBox.txterror.Visible = True
                Return serverResponse.InvalidSerial


            ' Unlike the other error branches, this one opens the registration form itself before
            ' returning.
            Case StringTable.Lookup(82492344)
                ErrLog(StringTable.Lookup(82492333), StringTable.Lookup(82492414))
                If frmSplash IsNot Nothing Then frmSplash.Close()
                WriteKeyFileString(StringTable.Lookup(82492344))
                setErrorMode()
                RegBox.txterror.Text = StringTable.Lookup(82492278) & productName & StringTable.Lookup(82492171)
                DisableNewTrial()
                RegBox.txterror.Visible = True
                RegBox.ShowDialog()
                Return serverResponse.ActivateLimitExceeded

            Case StringTable.Lookup(82492145)
                ErrLog(StringTable.Lookup(82492130), StringTable.Lookup(82492414))
                If frmSplash IsNot Nothing Then frmSplash.Close()
                WriteKeyFileString(StringTable.Lookup(82492145))
                setErrorMode()
                DisableNewTrial()
                RegBox.txterror.Text = StringTable.Lookup(82492034)
                RegBox.txterror.Visible = True
                Return serverResponse.KeyDisabled
            ' Both this and the next action are treated as success: they mark the key file with
            ' the accepted status and allow the form to close.
            Case StringTable.Lookup(82491991)
                ErrLog(StringTable.Lookup(82491992), StringTable.Lookup(82492414))
                If Len(KeyFile.Serial) < 2 Then
                    LoadKeyFile()

                End If
                ' Clears the stored error by writing the same status text that new activations
                ' use.
                KeyFile.ErrorType = StringTable.Lookup(82492031)
                WriteKeyFile(KeyFile)
                RegBox.RestrictClose = False
                RegBox.Close()

                Return serverResponse.ActivationOK

            Case StringTable.Lookup(82492000)
                ErrLog(StringTable.Lookup(82491925), StringTable.Lookup(82492414))

                If Len(KeyFile.Serial) < 2 Then
                    LoadKeyFile()

                End If
                KeyFile.ErrorType = StringTable.Lookup(82492031)
                WriteKeyFile(KeyFile)
                RegBox.RestrictClose = False
                RegBox.Close()

                Return serverResponse.ActivationOK

            ' A trial already used on this machine: the stream is closed and the user is pointed
            ' to entering a serial; the key file is not changed.
            Case StringTable.Lookup(82491915)
                ErrLog(StringTable.Lookup(82491964), StringTable.Lookup(82492414))

                If stream IsNot Nothing Then stream.Close()
                setErrorMode()
                RegBox.txterror.Text = StringTable.Lookup(82492924)
                DisableNewTrial()
                RegBox.txterror.Visible = True
                RegBox.Option2.Checked = True
                RegBox.txtSerial.Enabled = True
                Return serverResponse.PreviousTrialFound


            ' New trial granted: data must carry at least four fields, serial, activation code and
            ' trial start date after the action, or the index access throws to the caller.
            Case StringTable.Lookup(82492803)
                ErrLog(StringTable.Lookup(82491964), StringTable.Lookup(82492414))
                KeyFile = New KeyFileType
                ' KeyFile is replaced rather than updated, so any earlier error flags are dropped.
                KeyFile.Serial = splitter(1)
                KeyFile.ActivationCode = splitter(2)
                KeyFile.trialStartdate = CDate(splitter(3))
                KeyFile.istrial = True
                KeyFile.MACaddresses = ActivationInfo.mac
                KeyFile.ErrorType = StringTable.Lookup(82492031)
                KeyFile.ActivationProblem = False
                WriteKeyFile(KeyFile)
                RegBox.ActivationSuccess()
                ' Setting DialogResult to OK closes the modal form, and Activated continues on its
                ' OK path.
                RegBox.DialogResult = DialogResult.OK

                Return serverResponse.ActivationOK

            ' Stores the trial-ended status rather than this action, so a later replay goes
            ' through the trial-ended branch below.
            Case StringTable.Lookup(82492863)
                ErrLog(StringTable.Lookup(82492832), StringTable.Lookup(82492414))
                If frmSplash IsNot Nothing Then frmSplash.Close()
                WriteKeyFileString(StringTable.Lookup(82487150))
                SetInTrialProblem(False)
                RegBox.txterror.Text = StringTable.Lookup(82492763)
                Return serverResponse.KeyDisabled

            Case StringTable.Lookup(82487150)
                ErrLog(StringTable.Lookup(82492702), StringTable.Lookup(82492414))
                If frmSplash IsNot Nothing Then frmSplash.Close()
                WriteKeyFileString(StringTable.Lookup(82487150))
                SetInTrialProblem(False)
                RegBox.txterror.Text = StringTable.Lookup(82492730) & productName & StringTable.Lookup(82492652)

                Return serverResponse.TrialExpired

            ' Serial activation: field 1 is the activation code, field 2 the trial flag converted
            ' from text, field 3 the serial; a trial gets today as its start date.
            Case StringTable.Lookup(82492529)

                ErrLog(StringTable.Lookup(82492514), StringTable.Lookup(82492414))

                KeyFile = New KeyFileType
                Dim key As String = splitter(1) : KeyFile.ActivationCode = splitter(1) : KeyFile.MACaddresses = ActivationInfo.mac : KeyFile.istrial = splitter(2) : KeyFile.Serial = splitter(3) : If KeyFile.istrial Then KeyFile.trialStartdate = Today
                KeyFile.ErrorType = StringTable.Lookup(82492031)
                KeyFile.ActivationProblem = False
                ' The form is updated before the file is saved, so a failed save is not visible to
                ' the user here.
                RegBox.ActivationSuccess()


                WriteKeyFile(KeyFile)
                Return serverResponse.ActivationOK

            ' Version mismatch: reported both in the form text and a message box.
            Case StringTable.Lookup(82492427)
                ErrLog(StringTable.Lookup(82492476), StringTable.Lookup(82492414))
                If frmSplash IsNot Nothing Then frmSplash.Close()
                WriteKeyFileString(StringTable.Lookup(82492427))
                RegBox.txterror.Text = "Your current version of" & productName & StringTable.Lookup(82493414)
                MsgBox("Your current version of" & productName & StringTable.Lookup(82493414))

                Return serverResponse.BadActivation

            ' Returns ValidKey without touching KeyFile or the form.
            Case StringTable.Lookup(82493201)
                ErrLog(StringTable.Lookup(82493189), StringTable.Lookup(82492414))
                cmdtext = data.Substring(data.IndexOf(StringTable.Lookup(82485914)) + 1)

                Return serverResponse.ValidKey

            ' Any other action, including one replayed from an unrecognised ErrorType, shows a
            ' generic message and counts as UnknownError.
            Case Else
                ErrLog(StringTable.Lookup(82493142), StringTable.Lookup(82492414))
                If stream IsNot Nothing Then stream.Close()
                MsgBox(StringTable.Lookup(82493167))
                Return serverResponse.UnknownError

        End Select
    End Function


    ''' <summary>
    ''' Puts the registration form back on its first step with the error area showing, so the user
    ''' can retry with a serial.
    ''' </summary>
    Public Shared Sub setErrorMode()
        'used for viewing error messages at the activation interface
        Try
            RegBox.Activate()
            ' RestrictClose True makes the form stay open until an outcome sets it back, as the
            ' success branches of ProcessReturn do.
            RegBox.RestrictClose = True



            ' Resets the progress state so the OK button, disabled here, must be re-enabled by the
            ' form before another attempt.
            RegBox.currentStep = 1


            RegBox.Frame4.Visible = False

            RegBox.txtRegWelcome.Enabled = True
            RegBox.Option2.Enabled = True

            RegBox.OKButton.Enabled = False
            RegBox.ProgressBar1.Value = 0
            RegBox.OKButton.Visible = True
            RegBox.cmbFoundOut.Visible = False
            RegBox.lblFoundout.Visible = False
            RegBox.frame1.Visible = True

        Catch ex As Exception
            MsgBox(StringTable.Lookup(82493051))

        End Try

    End Sub



    ''' <summary>
    ''' Records a server action as the stored error and sets the problem flag, then saves; returns
    ''' False without writing when no key file is loaded, such as on a first run.
    ''' </summary>
    Private Shared Function WriteKeyFileString(ByVal newstring As String) As Boolean
        If KeyFile IsNot Nothing Then
            KeyFile.ErrorType = newstring
            KeyFile.ActivationProblem = True
            WriteKeyFile(KeyFile)
            Return True
        End If

        ' WriteKeyFile's own result is not passed on, so True means only that KeyFile existed.
        Return False
    End Function


    ''' <summary>
    ''' Outcomes of activation attempts; ProcessReturn and ActivationClient.Activate return these,
    ''' and Activated compares against ActivationOK and ServerNotFound.
    ''' </summary>
    Public Enum serverResponse As Integer
        ActivationOK = 0
        InvalidSerial = 1
        KeyDisabled = 2
        ReactivationNeeded = 3
        PreviousTrialFound = 4
        TrialOk = 5
        TrialExpired = 6
        BadActivation = 7
        UnknownError = 8
        ServerNotFound = 9
        ActivateLimitExceeded = 10
        ValidKey = 11
    End Enum

End Class
