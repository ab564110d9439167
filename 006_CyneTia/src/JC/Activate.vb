Imports System.IO
Imports System.Net.Sockets
Imports CyneTia.Net

Namespace JC
''' <summary>
''' Shared startup gate for licensing. It decides from the encrypted keyfile next to the executable,
''' the activation server's reply and the registration dialog whether the program may continue. It
''' also handles reading and writing that keyfile and reacting to each server verb.
''' </summary>
Public Class Activate

    ''' <summary>
    ''' Returns True when the program may run and False otherwise. It first loads the shared KeyFile
    ''' through IsLocallyActivated, then branches on trial versus retail. Trials check clock
    ''' rollback, expiry and the server in that order. Retail copies check for a hardware change and
    ''' then the server. Every path that cannot confirm activation falls back to a modal RegBox, and
    ''' that dialog's OK result becomes the answer.
    ''' </summary>
    Public Shared Function Activated() As Boolean

        'See if activation paramaters are stored in the local machine 
        If IsLocallyActivated() Then

            'if trial, see if this is still active
            If KeyFile.istrial Then
                ErrLog("checking if trial is usable locally", "Activated")
                ' Rollback is checked before expiry, because a rolled-back clock could make an
                ' expired trial look unexpired.
                If KeyFile.isTimeTraveler Then
                    ErrLog("time travel detected", "Activated")

                    ' The request is the fields joined by the shared separator: "uid='", UID,
                    ' serial, activation code, the action value 1, and the trial start date. The
                    ' value 1 matches what ask sends when KeyFile.istrial is set.
                    Dim toSend As String() = {
                                    "uid='",
                                    ActivationInfo.UID,
                                    field,
                                    KeyFile.Serial,
                                    field,
                                    KeyFile.ActivationCode,
                                    field,
                                    CStr(1),
                                    field,
                                    KeyFile.trialStartdate.ToString
                       }

                    Dim Result = Net.SendToServer(String.Concat(toSend))

                    ' Any reply other than ActivationOK, including ServerNotFound, is treated as a
                    ' failed trial here. Unlike the non-rollback path below, there is no offline
                    ' fallback.
                    If Not Result = serverResponse.ActivationOK Then

                        SplashScreen.Visible = False

                        ErrLog("time traveled. trial did not succeed online. starting standard routine, sr=" & Result.ToString & ".true", "Activated")
                        ' Passing True makes awp store ErrorType "invalid". WriteKeyFile then
                        ' keeps the previous LastRunDate instead of stamping today's date.
                        awp(True)


                        ' Only the dialog's result decides the return value. KeyFile.istrial is
                        ' re-read afterwards because the dialog may have replaced KeyFile through
                        ' ProcessReturn.
                        If RegBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                            SplashScreen.Visible = False
                            If KeyFile.istrial Then

                                Dim rcf As New frmContinueTrial
                                rcf.ShowDialog()
                            End If
                            ErrLog("seems to work.true", "Activated")

                            Return True
                        Else
                            ErrLog("did not work. nothing left.false", "Activated")
                            Return False
                        End If
                    Else
                        ' The server accepted the trial despite the rollback, so startup continues
                        ' without rewriting the keyfile.
                        ErrLog("time traveled. has to start online.true", "Activated")
                        SplashScreen.Visible = False
                        If KeyFile.istrial Then
                            Dim rcf As New frmContinueTrial
                            rcf.ShowDialog()
                        End If
                        Return True

                    End If


                End If
                ErrLog("not time traveled", "Activated")

                ' Expired trials never contact the server. awp(False) stores "trialexpired" and
                ' restricts the dialog before it is shown.
                If KeyFile.Expired Then
                    'trial has expired
                    ErrLog("trial expired. starting standard routine", "Activated")
                    SplashScreen.Visible = False
                    awp(False)

                    If RegBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                        SplashScreen.Visible = False
                        If KeyFile.istrial Then
                            Dim rcf As New frmContinueTrial
                            rcf.ShowDialog()
                        End If
                        ErrLog("seems to work.true", "Activated")

                        Return True
                    Else
                        ErrLog("did not work. nothing left.false", "Activated")
                        Return False
                    End If

                Else
                    ErrLog("trial not expired. looking for server and new expiring time", "Activated")
                    ' With a connection the server may extend or refuse the trial. Without one,
                    ' asj() decides from the ErrorType saved in the keyfile.
                    If gotInternet() Then
                        'yes, now check in with server for new expiring time
                        ErrLog("have internet. sending request to server", "Activated")

                        Dim toSend As String() = {
                                   "uid='",
                                   ActivationInfo.UID,
                                   field,
                                   KeyFile.Serial,
                                   field,
                                   KeyFile.ActivationCode,
                                   field,
                                   CStr(1),
                                   field,
                                   KeyFile.trialStartdate.ToString
                              }

                        Dim Result = Net.SendToServer(String.Concat(toSend))
                        ' Only ActivationOK continues directly. ServerNotFound is treated like
                        ' having no connection, and any other response requires the registration
                        ' dialog.
                        If Result = serverResponse.ActivationOK Then
                            ErrLog("server successful. can continue. true", "Activated")
                            ' Continue program
                            SplashScreen.Visible = False
                            If KeyFile.istrial Then
                                Dim rcf As New frmContinueTrial
                                rcf.ShowDialog()
                            End If
                            Return True

                        ElseIf Result = serverResponse.ServerNotFound Then
                            ' The offline path is reused, so a server that cannot be reached gives
                            ' the same result as having no internet.
                            ErrLog("noserver. continue like internet problem", "Activated")
                            Return asj()


                        Else

                            ErrLog("server did not let continuing and result=" & Result.ToString & ".true", "Activated")

                            'need more info
                            If RegBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                                ErrLog("seems to work.true", "Activated")
                                SplashScreen.Visible = False
                                If KeyFile.istrial Then
                                    Dim rcf As New frmContinueTrial
                                    rcf.ShowDialog()
                                End If
                                Return True
                            Else
                                ErrLog("did not work. nothing left.false", "Activated")
                                Return False
                            End If
                        End If


                    Else
                        'no internet
                        ErrLog("no internet. continue as activated using last saved date until starting online.true", "Activated")
                        ' The outcome depends on the ErrorType last stored by asj(String), awp or
                        ' ProcessReturn.
                        Return asj()
                    End If


                End If
            Else
                ' no trial

                'look for hardware change


                ErrLog("has keyfile and not trial", "Activated")
                ' On a hardware change ask() sends a new activation request and its reply is not
                ' inspected. Control then leaves every branch and reaches the final Return False.
                If KeyFile.hasHardwareChanged Then

                    ErrLog("hardware changed. startingup.true", "Activated")
                    ask()
                Else
                    ErrLog("checking if retail is usable locally", "Activated")
                    If gotInternet() Then
                        'retail, check in with server, but just dont care about expiring time
                        ErrLog("have internet. sending request to server", "Activated")

                        ' The retail request uses action value 3 and has no trial start date, so
                        ' it carries one field fewer than the trial request.
                        Dim toSend As String() = {
                                        "uid='",
                                        ActivationInfo.UID,
                                        field,
                                        KeyFile.Serial,
                                        field,
                                        KeyFile.ActivationCode,
                                        field,
                                        CStr(3)
                                  }

                        Dim Result As serverResponse = SendToServer(String.Concat(toSend))
                        ' ServerNotFound counts as success for retail copies, so an unreachable
                        ' server never blocks a keyfile that has already been activated.
                        If Result = serverResponse.ActivationOK Or Result = serverResponse.ServerNotFound Then
                            ErrLog("server connects and validated. still valid even if lying, or never.continue.true", "Activated")

                            Return True
                        Else
                            ErrLog("server connects like invalid result=" & Result.ToString & ".true", "Activated")
                            'need more info

                            If RegBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                                ErrLog("seems to work.true", "Activated")
                                SplashScreen.Visible = False

                                If KeyFile.istrial Then

                                    Dim rcf As New frmContinueTrial
                                    rcf.ShowDialog()
                                End If
                                Return True
                            Else
                                ErrLog("did not work. nothing left.false", "Activated")
                                Return False
                            End If

                        End If

                        'internet connected
                    Else
                        'no internet, so everything checks out with the file, so assume activated
                        ErrLog("no internet. continue as activated using last saved date until starting onlinetrue", "Activated")
                        ErrLog("server connects and validated. still valid even if lying, or never.continue.true", "Activated")

                        ' Without internet, retail validity rests entirely on the keyfile having
                        ' decrypted with a non-empty serial.
                        Return True
                    End If
                End If


            End If

        Else
            'no keyfile
            ErrLog("not locally activated", "Activated")
            ' No usable keyfile means no server check is possible. The splash is hidden so the
            ' modal dialog is not covered.
            SplashScreen.Visible = False
            ErrLog("not loclaly activated, showing regbox", "Activated")
            Dim result = RegBox.ShowDialog()

            If result = Windows.Forms.DialogResult.OK Then
                ErrLog("seems to work.true", "Activated")

                Return True
            Else
                ErrLog("did not work. nothing left.false", "Activated")
                Return False
            End If

        End If

        ' Reached when the hardware-change branch finishes, because that branch sets no return
        ' value of its own.
        Return False
    End Function
    ''' <summary>
    ''' Offline fallback for an unexpired trial. It inspects the stored KeyFile.ErrorType rather
    ''' than any server reply.
    ''' </summary>
    Private Shared Function asj() As Boolean
        ' The comparison is case-insensitive here. ProcessReturn below matches its verbs
        ' case-sensitively.
        If KeyFile.ErrorType.ToLower = "activthardware" Then

            ErrLog("wrong machine. exiting program.false", "Activated")

            SplashScreen.Visible = False

            If KeyFile.istrial Then
                Dim rcf As New frmContinueTrial
                rcf.ShowDialog()
            End If


            Return True
        Else
            ErrLog("starting standard routine, er=" & KeyFile.ErrorType.ToString & ".true", "Activated")

            ' There is no live connection, so a Nothing stream is passed. The Case Else branch
            ' checks for Nothing before closing it.
            Dim ns As NetworkStream = Nothing

            ' The stored error text is replayed as both message and verb, so the same UI reaction
            ' as the original server reply happens again. For example, a stored "trialexpired"
            ' re-enters that case and calls awp(False). A value that matches no case, such as
            ' "valid", lands in Case Else and shows the connection error message.
            ProcessReturn(KeyFile.ErrorType, KeyFile.ErrorType, ns)
            If RegBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                ErrLog("seems to work.true", "Activated")
                SplashScreen.Visible = False
                If KeyFile.istrial Then
                    Dim rcf As New frmContinueTrial
                    rcf.ShowDialog()
                End If
                Return True
            Else
                ErrLog("did not work. nothing left.false", "Activated")
                Return False
            End If


        End If
    End Function


    ''' <summary>
    ''' Builds a full hardware request for the current serial and sends it. Action value 1 is used
    ''' for trials and 3 otherwise, the same codes Activated uses.
    ''' </summary>
    Private Shared Function ask() As Boolean

        Dim ActionTypeValue As Integer

        If KeyFile.istrial Then
            ActionTypeValue = 1
        Else
            ActionTypeValue = 3
        End If

        ' The affiliate argument is a fixed literal. The trial start date keeps its default of -1.
        Dim toSend = ReturnNewActString(KeyFile.Serial, "Cynetia", ActionTypeValue)


        Net.SendToServer(toSend)


    End Function
    ''' <summary>
    ''' Derives key material for the keyfile cipher from the serial of the system drive's root, the
    ''' current user's desktop path and a fixed literal. A keyfile therefore only decrypts with the
    ''' same inputs on the same drive and profile. The flag selects only the key strength.
    ''' </summary>
    Private Shared Function asj(ByVal isTrial As Boolean) As Byte()

        Dim result As String = DriveID.getDriveSerial(IO.Path.GetPathRoot(Environment.GetFolderPath(Environment.SpecialFolder.System)))
        result &= (Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        result &= "jc15684"
        ' ReadKeyFile and WriteKeyFile both pass asj(False) first and asj(True) second, so the
        ' pair must stay identical on both sides for round-trips to work.
        If isTrial Then
            Return Crypto.generateKeyAES(result, Crypto.KeyStrength.Strong)
        Else
            Return Crypto.generateKeyAES(result, Crypto.KeyStrength.Intermediate)
        End If

    End Function
#Region "somewhat working"
    ''' <summary>
    ''' Shows the registration dialog over a hidden study form. On success the study form is
    ''' restored, otherwise the application exits after a message.
    ''' </summary>
    Private Shared Sub awo()
        StudyForm.Visible = False
        RegBox.TopMost = True
        RegBox.ShowDialog()
        If RegBox.ActivateSuccess Then
            StudyForm.Visible = True
        Else
            MsgBox("impact", MsgBoxStyle.OkOnly, "CyneTia")
            Application.Exit()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Marks the in-memory KeyFile as having an activation problem and persists it. It then locks
    ''' the dialog's first option and shows a long notice. Any exception is logged under
    ''' "timetravel" rather than propagated.
    ''' </summary>
    Private Shared Sub awp(ByVal timeTravel As Boolean)


        Try


            ' These fields must be set before WriteKeyFile, because that method serialises the
            ' shared KeyFile as it is at the moment of the call.
            KeyFile.ActivationProblem = True

            If timeTravel Then
                ' "invalid" is the one value WriteKeyFile treats specially: it keeps the old
                ' last-run date in the eighth field.
                KeyFile.ErrorType = "invalid"
            Else
                KeyFile.ErrorType = "trialexpired"
            End If
            ' The keyfile is persisted before the dialog is changed. The restriction therefore
            ' survives even if the dialog code throws.
            WriteKeyFile()
            RegBox.Option1.Visible = False
            RegBox.Option1.Enabled = False
            RegBox.HasTrialProblem()

            MsgBox("This software comes with a 15-day money back guarantee. If you do not like it, visit the website again and redownload CyneTia and you get another FULL fifteen days to try it out." & Environment.NewLine & "-" &
                       Environment.NewLine & "Things you can do to extend your trial period on every possible scenario include:" & Environment.NewLine & "-" & Environment.NewLine & "*reformatting your computer" & Environment.NewLine & "*installing/uninstalling windows updates" & Environment.NewLine & "*installing/uninstalling software" & Environment.NewLine & "*Copy/paste parts of the registry" & Environment.NewLine & "*Run programs to reset trial period" &
                           Environment.NewLine & "*Remove a hard drive from the computer and reinstall CyneTia on a diferent hard drive" & Environment.NewLine & "*Anything you think of.")

        Catch ex As Exception
            ErrLog("error on timetravel" & ex.Message, "timetravel")
        End Try


    End Sub

    ''' <summary>
    ''' Side effect: replaces the shared KeyFile with whatever ReadKeyFile returns, possibly
    ''' Nothing. Activated depends on this before it touches any KeyFile member.
    ''' </summary>
    Private Shared Function IsLocallyActivated() As Boolean
        ErrLog("starting function", "IsLocallyActivated")
        If (IO.File.Exists(Application.StartupPath & "\keyfile.stx")) Then
            ErrLog("keyfile found", "IsLocallyActivated")
            'yes
            KeyFile = ReadKeyFile()
            ' Returns False if the file cannot be decrypted or parsed, or if its serial is Nothing
            ' or empty. The file itself is left in place.
            If KeyFile Is Nothing OrElse KeyFile.Serial Is Nothing Then

                ErrLog("Deleting keyfile", "IsLocallyActivated")
                Return False
            Else
                If Not KeyFile.Serial = String.Empty Then
                    ErrLog("activated", "IsLocallyActivated")

                    Return True
                Else
                    ErrLog("Deleting keyfile", "IsLocallyActivated")
                    Return False
                End If
            End If

        Else
            ErrLog("no keyfile", "IsLocallyActivated")
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the text before the first separator, which is the verb of a server message. Example:
    ''' a verb, separator and payload gives back just the verb. A message without a separator is
    ''' returned whole, and an empty string returns empty.
    ''' </summary>
    Public Shared Function getAction(ByVal req As String) As String
        Dim result As String = vbNullString
        If req.Contains(field) Then
            Dim arr() As String = Split(req, field)
            result = arr(0)
        Else
            result = req
        End If
        Return result
    End Function

    ''' <summary>
    ''' Inverse of WriteKeyFile. It decrypts the whole file with the machine-derived keys and maps
    ''' exactly eight separator-delimited fields into a new KeyFileType. It returns Nothing on a
    ''' missing file, empty plaintext, a different field count or any exception.
    ''' </summary>
    Public Shared Function ReadKeyFile() As KeyFileType


        Try
            If IO.File.Exists(Application.StartupPath & "\keyfile.stx") Then


                Dim text As String = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\keyfile.stx")

                ' A keyfile produced under another drive serial or desktop path gives different
                ' key material. The resulting failure is caught below and ends in Nothing.
                text = Crypto.DecryptString(text, asj(False), asj(True))

                If text.Length < 1 Then Return Nothing

                Dim fullString As String = text


                Dim StrArray = Split(fullString, field)
                ' The count must match the eight fields WriteKeyFile emits. A seven- or nine-field
                ' plaintext is rejected instead of being partially loaded.
                If StrArray.Length = 8 Then
                    Dim ft As New KeyFileType

                    ft.Serial = StrArray(0)

                    ' The MAC list is split on '*' as a sub-delimiter within the second field.
                    ft.MACaddresses = StrArray(1).Split("*"c)
                    ft.ActivationCode = StrArray(2)
                    ft.ErrorType = StrArray(3)
                    ' These string fields are converted implicitly to Boolean and Date.
                    ' Unparseable text throws and is caught, which yields Nothing.
                    ft.ActivationProblem = StrArray(4)
                    ft.istrial = StrArray(5)
                    ft.trialStartdate = StrArray(6)
                    ft.LastRunDate = StrArray(7)

                    Return ft
                End If
                Return Nothing


            Else
                Return Nothing
            End If
        Catch ex As Exception
            ErrLog(ex.Message, "ReadKeyFile")
            Return Nothing

        End Try
    End Function
    ''' <summary>
    ''' Builds the sixteen-field registration request. The fields are UID, serial, action, OS, RAM,
    ''' language as an integer, CPU, video, caller affiliate, CPU speed, the MAC list joined by
    ''' field2, HDD, IP, version, trial start and the stored affiliate. OldSerial is ByRef but is
    ''' only read.
    ''' </summary>
    Public Shared Function ReturnNewActString(ByRef OldSerial As String, ByVal Affiliate As String, ByVal ActionType As String, Optional ByVal trialStartdate As Integer = -1) As String
        Dim returnValue As String = "uid='" & ActivationInfo.UID & field & OldSerial & field & ActionType & field & ActivationInfo.OS & field & ActivationInfo.RAM & field & CInt(ActivationInfo.Language) & field & ActivationInfo.CPU & field & ActivationInfo.Video & field & Affiliate & field & ActivationInfo.CPUmaxSpeed & field _
         & String.Join(field2, ActivationInfo.mac) & field & ActivationInfo.HDD & field & ActivationInfo.IP & field & ActivationInfo.CurrentVersionSTX & field & trialStartdate & field & ActivationInfo.Affiliate

        Return returnValue

    End Function
    ''' <summary>
    ''' Forces the dialog onto its second option by disabling the first, which the error handlers
    ''' use to block requests for a new trial.
    ''' </summary>
    Public Shared Sub DisableNewTrial()
        RegBox.Option1.Enabled = False
        RegBox.Option2.Checked = True
    End Sub

    ''' <summary>
    ''' Serialises the shared KeyFile as eight separator-delimited fields. It encrypts them with the
    ''' same key pair ReadKeyFile uses and overwrites keyfile.stx in the startup folder.
    ''' </summary>
    Public Shared Function WriteKeyFile() As Boolean
        Dim content As String = String.Empty
        Try
            ' For retail the seventh slot, which is read back as trialStartdate, receives today's
            ' date. Trials keep their real start date there.
            If KeyFile.istrial = False Then
                content = KeyFile.Serial & field & String.Join(field2, KeyFile.MACaddresses) & field & KeyFile.ActivationCode & field & KeyFile.ErrorType & field & KeyFile.ActivationProblem & field & KeyFile.istrial & field & Today

            Else

                content = KeyFile.Serial & field & String.Join(field2, KeyFile.MACaddresses) & field & KeyFile.ActivationCode & field & KeyFile.ErrorType & field & KeyFile.ActivationProblem & field & KeyFile.istrial & field & KeyFile.trialStartdate
            End If
        Catch ex As Exception

        End Try

        ' The eighth field is the last-run date. It is stamped with today unless ErrorType is
        ' "invalid", which preserves the previously recorded date. Example: a valid trial writes
        ' serial, MACs, code, "valid", False, True, start date and today.
        If Not KeyFile.ErrorType = "invalid" Then
            content &= field & Today
        Else

            content &= field & KeyFile.LastRunDate
        End If

        content = Crypto.EncryptString(content, asj(False), asj(True))
        ' File number 1 is used in Output mode, so the previous keyfile contents are replaced
        ' completely. The number must not be in use elsewhere when this runs.
        FileOpen(1, Application.StartupPath & "\keyfile.stx", OpenMode.Output)
        PrintLine(1, content)
        FileClose(1)
        Dim worked As Boolean
        Return worked
    End Function


    ''' <summary>
    ''' Dispatches on theVerb and uses the separator-split MessageFromServer as payload. Each case
    ''' updates RegBox and/or the shared KeyFile and returns a serverResponse. Error verbs persist
    ''' themselves via asj(String), which lets later offline startups replay them.
    ''' </summary>
    Public Shared Function ProcessReturn(ByVal MessageFromServer As String, ByVal theVerb As String, ByVal newStream As NetworkStream) As serverResponse

        ' arr(0) is the verb itself. Payload positions differ per verb and are read only in the
        ' trialstart and activation cases.
        Dim arr As String() = Split(MessageFromServer, field)
        Dim result As serverResponse

        Select Case theVerb

            Case "BadSerial"
                ErrLog("BadSerial", "ProcessReturn")

                SplashScreen.Visible = False

                ' Persisting the verb as ErrorType is what asj() later replays offline through
                ' this same Select.
                asj("BadSerial")
                RegBox.txterror.Text = "This serial has attaind the trial limit"
                setErrorMode()
                DisableNewTrial()

                RegBox.txterror.Visible = True

                result = serverResponse.InvalidSerial

                GoTo Returning
            Case "activtriallimit"
                ErrLog("ActivateTrialLimitExceeded", "ProcessReturn")

                SplashScreen.Visible = False

                asj("activtriallimit")
                setErrorMode()
                RegBox.txterror.Text = "This serial has attaind the trial limit at this location. To legally obtain another trial period at this location you need to send an email at cynetia@vendor.example with your invoice number and contact information.This is a security measure to prevent people from sharing serials online. For now, buy a full serial."
                DisableNewTrial()

                RegBox.txterror.Visible = True

                ' Unlike the other error cases, this one opens the dialog modally itself before
                ' returning.
                RegBox.ShowDialog()
                result = serverResponse.ActivateLimitExceeded
                GoTo Returning
            Case "KeyDisabled1"

                ErrLog("KeyDisabled1", "ProcessReturn")

                SplashScreen.Visible = False

                asj("KeyDisabled1")
                setErrorMode()
                DisableNewTrial()

                RegBox.txterror.Text = "This keyfile is disabled. Buy a full serial to unlock."

                RegBox.txterror.Visible = True
                result = serverResponse.KeyDisabled
                GoTo Returning

            Case "trialalreadygiven"

                ErrLog("trialalreadygiven", "ProcessReturn")

                ' Guards against a KeyFile that has no serial loaded yet. The serial is treated as
                ' absent when it is shorter than two characters.
                If Len(KeyFile.Serial) < 2 Then ReadKeyFile()

                KeyFile.ErrorType = "valid"

                WriteKeyFile()

                ' Closing is first allowed explicitly, because setErrorMode may have set
                ' RestrictClose.
                RegBox.RestrictClose = False
                RegBox.Close()

                result = serverResponse.ActivationOK


                GoTo Returning

            Case "trialnewernext"
                ErrLog("trialnewernext", "ProcessReturn")

                If Len(KeyFile.Serial) < 2 Then ReadKeyFile()
                KeyFile.ErrorType = "valid"

                WriteKeyFile()
                RegBox.RestrictClose = False
                RegBox.Close()

                result = serverResponse.ActivationOK


                GoTo Returning
            Case "trialripped"
                ErrLog("trialripped", "ProcessReturn")
                newStream.Close()
                setErrorMode()
                RegBox.txterror.Text = "Expired trial found on this computer. To legally obtain another trial period at this location you need to send an email at cynetia@vendor.example with your invoice number and contact information.This is a security measure to prevent people from sharing serials online. For now, buy a full serial."
                DisableNewTrial()

                RegBox.txterror.Visible = True
                RegBox.Option2.Checked = True
                RegBox.txtSerial.Enabled = True


                result = serverResponse.PreviousTrialFound


                GoTo Returning

            Case "trialstart"


                ErrLog("trialripped", "ProcessReturn")

                KeyFile = New KeyFileType

                ' Expected payload: serial at index 1, activation code at 2, and a trial start
                ' date at 3 that CDate can parse. A shorter message throws an index error.
                KeyFile.Serial = arr(1)
                KeyFile.ActivationCode = arr(2)
                KeyFile.trialStartdate = CDate(arr(3))
                KeyFile.istrial = True
                KeyFile.MACaddresses = ActivationInfo.mac
                KeyFile.ErrorType = "valid"
                KeyFile.ActivationProblem = False

                WriteKeyFile()

                RegBox.ActivationSuccess()

                ' Setting DialogResult closes the modal RegBox with OK, which is the condition
                ' Activated checks.
                RegBox.DialogResult = Windows.Forms.DialogResult.OK
                result = serverResponse.ActivationOK


                GoTo Returning
            Case "KeyDisabled"
                ErrLog("KeyDisabled", "ProcessReturn")
                SplashScreen.Visible = False
                ' "trialexpired" is stored instead of the verb, so an offline replay of this
                ' keyfile goes through the trialexpired case rather than this one.
                asj("trialexpired")
                awp(False)
                RegBox.txterror.Text = "This keyfile is disabled. Buy a full serial to unlock."
                result = serverResponse.KeyDisabled


                GoTo Returning
            Case "trialexpired"
                ErrLog("trialexpired", "ProcessReturn")
                SplashScreen.Visible = False
                asj("trialexpired")
                awp(False)

                RegBox.txterror.Text = "Your 15-day trial expired."
                result = serverResponse.TrialExpired


                GoTo Returning

            Case "activation"

                ErrLog("trialactivate and activation", "ProcessReturn")

                KeyFile = New KeyFileType

                Dim ActivationExpire As String = arr(1)

                ' Payload order differs from trialstart: activation code at 1, trial flag at 2
                ' (parsed with CBool) and serial at 3.
                KeyFile.ActivationCode = arr(1)
                KeyFile.MACaddresses = ActivationInfo.mac
                KeyFile.istrial = CBool(arr(2))
                KeyFile.Serial = arr(3)

                ' A trial activated this way starts counting from today's date on this machine.
                If KeyFile.istrial Then KeyFile.trialStartdate = Today

                KeyFile.ErrorType = "valid"
                KeyFile.ActivationProblem = False
                RegBox.ActivationSuccess()
                WriteKeyFile()

                result = serverResponse.ActivationOK

                GoTo Returning
            Case "Invalid"

                ErrLog("Invalid", "ProcessReturn")
                SplashScreen.Visible = False
                asj("Invalid")
                RegBox.txterror.Text = "The activation code you inserted is not valid. Please double check it and try again. Please do not forget to remove the spaces that might get into the activation code accidentally. "
                MsgBox("The activation code you inserted is not valid. Please double check it and try again. Please do not forget to remove the spaces that might get into the activation code accidentally. ")

                result = serverResponse.BadActivation
                GoTo Returning
            Case "API"
                ErrLog("api", "ProcessReturn")
                ' The order type is everything after the first separator. An unrecognised value
                ' leaves result at its default enum value.
                Dim order As String = MessageFromServer.Substring(MessageFromServer.IndexOf(field) + 1)
                Select Case order
                    Case "TrialKey"
                        result = serverResponse.ValidTrialKey
                    Case "RetailKey"
                        result = serverResponse.ValidRetailKey
                    Case "Web_Order"
                        result = serverResponse.ValidWebKey
                End Select

            ' Any unrecognised verb locks the study form if it still exists, closes a live stream,
            ' and reports the problem as a connection error.
            Case Else
                ErrLog("Unknownerror", "ProcessReturn")
                If Not StudyForm.IsDisposed Then StudyForm.lockOutInterface(True)
                If newStream IsNot Nothing Then newStream.Close()
                MsgBox("There was an unknown error when connecting to the server. Please check your Internet connection.")

                result = serverResponse.UnknownError
                GoTo Returning
        End Select

Returning:
        Return result
    End Function

    ''' <summary>
    ''' Puts RegBox into a restricted first-step state. The study form is hidden while the user
    ''' deals with the problem. Any exception shows a fixed message instead of propagating.
    ''' </summary>
    Public Shared Sub setErrorMode()
        Try
            If Not StudyForm.IsDisposed Then
                StudyForm.Visible = False
                StudyForm.Hide()
            End If

            RegBox.Activate()
            RegBox.RestrictClose = True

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

        Catch
            MsgBox("Could not write to log file please install again")
        End Try
    End Sub


    ''' <summary>
    ''' Records an error verb on the loaded KeyFile, flags an activation problem and writes the
    ''' file. It returns False, writing nothing, when no KeyFile is loaded.
    ''' </summary>
    Private Shared Function asj(ByVal serror As String) As Boolean

        If Not KeyFile Is Nothing Then

            KeyFile.ErrorType = serror
            KeyFile.ActivationProblem = True

            WriteKeyFile()

            Return True
        Else
            Return False
        End If

    End Function

End Class
End Namespace
