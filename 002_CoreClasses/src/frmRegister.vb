' Runs a product activation dialog as a small state machine driven by OKButton clicks: currentStep
' goes from 1 (choose trial or serial) to 2 (enter personal details) to 3 (finished). Each server
' exchange opens a stream through ActivationClient, sends one keyed text message, reads one
' decrypted reply, passes it to getAction and ProcessReturn, then closes the stream. The
' radio-button and serial-box handlers decide when OKButton is enabled. RestrictClose and
' ActivateSuccess together decide whether closing the form asks for confirmation. Other code can
' call TrialProblem or ActivationSuccess to force the restricted or the completed state.
Option Strict On
Option Explicit On

Imports System.Net.Sockets
Imports System.Text

Public Class frmRegister
    ''' <summary>
    ''' Recomputed at the start of every OK click: 2 when Option1 is checked (the trial path),
    ''' otherwise 1 (the serial path). CheckTrialInput also reads it to decide whether the address
    ''' fields are required.
    ''' </summary>
    Public ActivationType As Short

    Public HasSerial As Boolean

    ''' <summary>
    ''' Holds 1, 2 or 3. OKButton_Click branches on it, and it only moves forward once a step has
    ''' succeeded.
    ''' </summary>
    Public currentStep As Short

    ''' <summary>
    ''' Set only by ActivationSuccess. While it is True, FormClosing never shows the warning prompt,
    ''' even when RestrictClose is set.
    ''' </summary>
    Public ActivateSuccess As Boolean
    Public Serial As String
    Public exitnow As Boolean
    Public isInternetAvailible As Boolean
    ''' <summary>
    ''' When True, FormClosing warns before the form closes. TrialProblem sets it and btnFinish
    ''' clears it.
    ''' </summary>
    Public RestrictClose As Boolean
    Public showTwindow As Boolean

    ''' <summary>
    ''' Shared by every branch of OKButton_Click. It is reassigned on each connection attempt and
    ''' closed at the end of each successful exchange.
    ''' </summary>
    Private ns As NetworkStream

    ''' <summary>
    ''' Switches the dialog to the finished page. It hides the option and navigation buttons, shows
    ''' Frame4 with the completion label and an enabled Finish button, and records success so that
    ''' closing no longer prompts.
    ''' </summary>
    Public Sub ActivationSuccess()
        frame1.Visible = False
        btnhelp.Visible = False
        btnBuy.Visible = False
        OKButton.Visible = False

        Frame4.Visible = True
        ProgressBar1.Visible = False
        Frame4.BringToFront()
        lblPleaseWait.Visible = False
        lblActComplete.Visible = True
        btnFinish.Enabled = True
        btnFinish.Visible = True
        btnhelp.Enabled = False
        btnhelp.Visible = False
        ActivateSuccess = True
    End Sub

    ''' <summary>
    ''' Opens the purchase page in the default browser. When IS_REG_NOW_APP is set it uses the
    ''' registry URL, and otherwise, or when no URL is stored, it uses the built-in address.
    ''' </summary>
    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        Dim strUrl As String = String.Empty
        If IS_REG_NOW_APP Then
            strUrl = regGetBuyURL(Publisher, AppName, AppVer)
            ' VB's = treats Nothing as equal to String.Empty, so a value missing from both
            ' registry hives also falls back to the built-in address.
            If strUrl = String.Empty Then strUrl = "http://www.vendor.example/product/cool_edit_2/"
        Else
            strUrl = "http://www.vendor.example/product/cool_edit_2/"
        End If

        Process.Start(strUrl)
    End Sub

    ''' <summary>
    ''' Reads the BuyURL value under SOFTWARE\publisher\appName\appVer, first from
    ''' HKEY_LOCAL_MACHINE and then from HKEY_CURRENT_USER. For example, publisher "P", app "A" and
    ''' version "1" look up "HKEY_LOCAL_MACHINE\SOFTWARE\P\A\1". It returns Nothing when neither
    ''' hive has the value.
    ''' </summary>
    Public Function regGetBuyURL(ByVal publisher As String, ByVal appName As String, ByVal appVer As String) As String
        Dim RegKey As String = "\SOFTWARE\" & publisher & "\" & appName & "\" & appVer
        Dim retval As String = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE" & RegKey, "BuyURL", Nothing))
        If retval Is Nothing Then retval = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER" & RegKey, "BuyURL", Nothing))
        Return retval
    End Function

    ''' <summary>
    ''' RestrictClose is cleared before DialogResult is set, because setting DialogResult closes the
    ''' form and raises FormClosing; in the other order the user could be asked to confirm a close
    ''' after a successful activation.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        RestrictClose = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhelp.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Activate.chm", HelpNavigator.Topic, "Registration.htm")
    End Sub

    Public Sub HasTrialProblem()
        TrialProblem()
    End Sub

    ''' <summary>
    ''' On Ctrl+Shift with a qualifying key, opens a separate ActivationForm without blocking this
    ''' one. The key test passes when every bit of KeyCode is also set in Keys.A, which includes A
    ''' itself.
    ''' </summary>
    Private Sub frmRegister_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Determine whether CTRL is pressed
        If ((e.KeyCode Or System.Windows.Forms.Keys.A) = System.Windows.Forms.Keys.A) And _
           ((e.Shift = True) And (e.Control = True)) Then

            Dim frmActivationTemp As New ActivationForm

            If txtSerial.Text <> String.Empty Then
                ' KeyFile is created on demand, so the typed serial can be handed over even when
                ' no key file has been loaded yet.
                If KeyFile Is Nothing Then KeyFile = New KeyFileType
                KeyFile.Serial = txtSerial.Text
            End If
            frmActivationTemp.Show()

        End If
    End Sub

    ''' <summary>
    ''' Resets the dialog to step 1 and fills in the welcome text with the product name.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If _RegIcon IsNot Nothing Then Me.Icon = _RegIcon
        currentStep = 1
        txtRegWelcome.Text = "Welcome to the " & productName & " Activation area.  Please select your option below."
        txtRegWelcome.Enabled = True

        ' Translation errors are swallowed, so a failure in clsLanguage still leaves the form
        ' usable in its default text.
        Try
            Call New clsLanguage().translateLanguage(Me, ToolTip1)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Puts the dialog into the forced-serial state. Closing now prompts, the trial option is
    ''' locked out, and setting Option2.Checked raises its handler, which shows the serial box.
    ''' OKButton then stays disabled until txtSerial_TextChanged sees some text.
    ''' </summary>
    Public Sub TrialProblem()
        RestrictClose = True

        Option1.Enabled = False
        Option2.Checked = True

        txtRegWelcome.Enabled = True
        cmbFoundOut.Enabled = True

        OKButton.Enabled = False

    End Sub

    Function CheckTrialInput() As Boolean
        If txtFirstName.Text = String.Empty Then
            CheckTrialInput = False
            MsgBox("Please enter a first name.")
            txtFirstName.Focus()
            Exit Function
        ElseIf txtLastName.Text = String.Empty Then
            CheckTrialInput = False
            MsgBox("Please enter a last name.")
            txtLastName.Focus()
            Exit Function
        ElseIf txtemail.Text = String.Empty Or Not txtemail.Text.Contains("@") Or Not txtemail.Text.Contains(".") Then
            CheckTrialInput = False
            MsgBox("Please enter a valid email address.")
            txtemail.Focus()
            Exit Function
        End If

        ' Phone, address, city, state, zip and a selected country are required only on the serial
        ' path (ActivationType 1), where they are sent to the server at step 2.
        If ActivationType = 1 Then
            If txtPhone.Text = String.Empty Then
                CheckTrialInput = False
                MsgBox("Please enter a phone number.")
                txtPhone.Focus()
                Exit Function
            ElseIf txtAddress.Text = String.Empty Then
                CheckTrialInput = False
                MsgBox("Please enter an address.")
                txtAddress.Focus()
                Exit Function
            ElseIf txtCity.Text = String.Empty Then
                CheckTrialInput = False
                MsgBox("Please enter a city.")
                txtCity.Focus()
                Exit Function
            ElseIf txtState.Text = String.Empty Then
                CheckTrialInput = False
                MsgBox("Please enter a state.")
                txtState.Focus()
                Exit Function
            ElseIf txtZip.Text = String.Empty Then
                CheckTrialInput = False
                MsgBox("Please enter a zip code.")
                txtZip.Focus()
                Exit Function
            ElseIf cboCountry.SelectedIndex = -1 Then
                CheckTrialInput = False
                MsgBox("Please enter a country.")
                cboCountry.Focus()
                Exit Function
            End If
        End If

        CheckTrialInput = True
    End Function

    ''' <summary>
    ''' When RestrictClose is set and activation has not succeeded, asks OK/Cancel and keeps the
    ''' form open on Cancel. After a success Result keeps its default value, which is not Cancel, so
    ''' the close goes ahead without a prompt.
    ''' </summary>
    Private Sub frmRegister_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = e.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = e.CloseReason
        Dim Result As MsgBoxResult
        If RestrictClose Then
            If Not ActivateSuccess Then
                Result = MsgBox(productName & " will be disabled unless you activate successfully.  See user manual for details.  Continue?", MsgBoxStyle.OkCancel, "Activate")
            End If
            If Result = MsgBoxResult.Cancel Then
                Cancel = True
            End If
        End If
        ' Writing the local back to e.Cancel is what actually blocks or allows the close.
        e.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Advances the state machine one step per click. A step that fails leaves currentStep
    ''' unchanged, so the next click retries that same step.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Dim cReturn As String
        Dim s As String

        If Option1.Checked Then
            ActivationType = 2
        Else
            ActivationType = 1
        End If

        Select Case currentStep
            Case 1
                'Select Serial or Trial, or Register
                ErrLog("Step 1 - Check Serial Number activation type", "\Activate.log")
                ' The trial path skips the server at step 1 and only reveals the name and email
                ' fields. It hides gbOptional, because the address fields are not checked on the
                ' trial path.
                If ActivationType = 2 Then 'Trial

                    ProductID = TrialProductID

                    ErrLog("Activation Type: Trial", "\Activate.log")
                    ErrLog("Show 2nd window: Registration Form", "\Activate.log")
                    frame1.Visible = False
                    Frame3.Visible = True
                    currentStep = 2
                    txtSerial.Enabled = False
                    Me.gbOptional.Visible = False
                    Option1.Enabled = False
                    Option2.Enabled = False
                    cmbFoundOut.Enabled = False
                    txtFirstName.Enabled = True
                    txtLastName.Enabled = True
                    txtemail.Enabled = True
                    txtFirstName.Focus()
                Else

                    'Full
                    ProductID = FullProductID
                    ErrLog("Activation Type: Full", "\Activate.log")
                    ErrLog("Connecting to Web Activation Server...", "\Activate.log")
                    ' On the serial path the serial is checked with the server before any personal
                    ' details are asked for.
                    ns = ActivationClient.OpenServerStream()
                    ErrLog("IIf(Not ns Is Nothing, Success, Failure)", "\Activate.log")
                    If Not ns Is Nothing Then

                        Me.gbOptional.Visible = True
                        ErrLog("Secure Sending Initial Validate", "\Activate.log")
                        ' The request is the text "Initial Validate|" followed by the serial
                        ' exactly as typed.
                        ServerConnection.SendKeyedText(PublicKey, "Initial Validate|" & txtSerial.Text, ns)

                        ErrLog("Secure Getting Response", "\Activate.log")
                        s = System.Text.Encoding.ASCII.GetString(ServerConnection.ReceiveDecryptedPayload(PublicKey, ns))

                        ErrLog("Success.", "\Activate.log")
                        ErrLog("Get Valid Key Action", "\Activate.log")

                        ' getAction and ProcessReturn both receive the raw reply. The stream is
                        ' closed only after ProcessReturn, which is also given the stream.
                        cReturn = getAction(s)
                        Dim tmpServerResponse As serverResponse = _
                            ProcessReturn(s, cReturn, ns)

                        ErrLog("Success.", "\Activate.log")
                        ns.Close()

                        ErrLog("Connection Closed", "\Activate.log")

                        ' Only ValidKey and InvalidSerial are acted on here. Any other response
                        ' leaves the dialog at step 1 without a message.
                        Select Case tmpServerResponse
                            Case serverResponse.ValidKey 'Key valid for Full.
                                Dim tmp() As String
                                ' The reply must contain at least one '^' so that tmp(1) exists.
                                ' For a reply "x^7", tmp(1) is "7", which converts to 7.0 and is
                                ' compared with FullProductID.
                                tmp = s.Split(New Char() {"^"c})
                                If FullProductID = CType(tmp(1), Double) Then
                                    ErrLog("ValidKey, Right product ID, continuing in Activation", "\Activate.log")
                                    frame1.Visible = False
                                    Frame3.Visible = True
                                    currentStep = 2
                                    txtSerial.Enabled = False
                                    Option1.Enabled = False
                                    Option2.Enabled = False
                                    cmbFoundOut.Enabled = False
                                    txtFirstName.Enabled = True
                                    txtLastName.Enabled = True
                                    txtemail.Enabled = True
                                    txtFirstName.Focus()
                                Else
                                    ErrLog("ValidKey, Wrong product ID, not continuing in Activation", "\Activate.log")
                                    MsgBox("This serial number is not a full activation serial number.  Please type it again, or select a Trial.")
                                End If
                            Case serverResponse.InvalidSerial 'Wrong Serial
                                ErrLog("Invalid Serial, not continuing in Activation", "\Activate.log")
                                MsgBox("The Activation Server does not recognize this Serial Number:  " & ControlChars.CrLf & _
                                        ControlChars.CrLf & productName & " will be disabled.  See user manual for details.")
                                Exit Sub
                            Case Else 'All others
                        End Select
                    Else
                        ErrLog("Show message box - The Activation Server could not be reached.  Please ensure you have a valid internet connection, check your firewall, or contact technical support for assistance.", "\Activate.log")
                        MsgBox("The Activation Server could not be reached.  Please ensure you have a valid internet connection, check your firewall, or contact technical support for assistance.")
                    End If
                End If
            ' Step 2 sends the collected details to the server. On the trial path this registers
            ' the trial, and on the serial path it requests activation for the entered serial.
            Case 2
                ErrLog("Step 2 - Either Input Trial Registration info, or Serial Number", "\Activate.log")
                If ActivationType = 2 Then

                    ErrLog("ActivationType: Trial", "\Activate.log")
                    ' Fields are locked and the page switches to Frame4 before connecting, so the
                    ' progress bar is visible while the exchange runs.
                    If CheckTrialInput() Then
                        txtFirstName.Enabled = False
                        txtLastName.Enabled = False
                        txtemail.Enabled = False
                        Frame3.Visible = False
                        Frame4.Visible = True
                        currentStep = 3
                        OKButton.Visible = False
                        ProgressBar1.Value = 0
                        ' A maximum of 4 gives one tick per stage: connected, string built, reply
                        ' received, reply processed.
                        ProgressBar1.Maximum = 4

                        ErrLog("Connect to Web Activation Server", "\Activate.log")
                        ns = ActivationClient.OpenServerStream()

                        If Not ns Is Nothing Then

                            Dim regstring As String
                            ErrLog("Success", "\Activate.log")
                            ProgressBar1.Value = 1
                            Dim FoundOutString As String
                            ' A value of "Not Set" stands in for an unanswered
                            ' how-did-you-hear-about-us box, so that the field is never empty in
                            ' the registration string.
                            If cmbFoundOut.SelectedIndex = -1 Then
                                FoundOutString = "Not Set"
                            Else
                                FoundOutString = cmbFoundOut.Text
                            End If


                            ErrLog("Set registration string", "\Activate.log")

                            ' Fields are joined by '|' in a fixed order: Trial, OS serial, trial
                            ' product ID, first name, last name, email, and the MAC list joined by
                            ' commas. The next statement appends OS, RAM, language, CPU, video,
                            ' the found-out answer, CPU max speed and affiliate.
                            regstring = "Trial|" & ActivationInfo.osserial & "|" & _
                                        CStr(TrialProductID) & "|" & _
                                        txtFirstName.Text & "|" & _
                                        txtLastName.Text & "|" & _
                                        txtemail.Text & "|" & _
                                        String.Join(",", ActivationInfo.mac)

                            regstring = regstring & "|" & ActivationInfo.OS & _
                                        "|" & CStr(ActivationInfo.RAM) & "|" & _
                                        CStr(ActivationInfo.Language) & "|" & _
                                        ActivationInfo.CPU & "|" & ActivationInfo.Video & _
                                        "|" & FoundOutString & "|" & _
                                        ActivationInfo.CPUmaxSpeed & "|" & _
                                        ActivationInfo.Affiliate

                            ProgressBar1.Value = 2

                            ErrLog("Secure Send Initial Registration String", "\Activate.log")

                            ' The "Initial Reg|" prefix is added to the registration string when
                            ' it is sent, so the message starts "Initial Reg|Trial|...".
                            ServerConnection.SendKeyedText(PublicKey, "Initial Reg|" & regstring, ns)
                            ErrLog("Secure Get Action", "\Activate.log")

                            s = System.Text.Encoding.ASCII.GetString(ServerConnection.ReceiveDecryptedPayload(PublicKey, ns))
                            ErrLog("Success.", "\Activate.log")

                            ProgressBar1.Value = 3

                            ErrLog("Get valid reg key action", "\Activate.log")
                            cReturn = getAction(s)

                            ' The result of ProcessReturn is not examined on the trial path; the
                            ' dialog stays on Frame4 either way.
                            ProcessReturn(s, cReturn, ns)

                            ProgressBar1.Value = 4
                            ns.Close()
                        Else
                            MsgBox("The Activation Server could not be reached.  Please ensure you have a valid internet connection, check your firewall, or contact technical support for assistance.")
                            ' Setting Abort closes the form, which still passes through
                            ' FormClosing and its prompt when RestrictClose is set.
                            Me.DialogResult = Windows.Forms.DialogResult.Abort
                        End If
                    End If
                Else
                    'Full Version entered getting info

                    If CheckTrialInput() Then
                        ProgressBar1.Value = 0
                        ProgressBar1.Maximum = 5
                        ns = ActivationClient.OpenServerStream()
                        If Not ns Is Nothing Then
                            ProgressBar1.Value = 1
                            ' Ten slots, 0 to 9, joined by '|'. The message reads "New Std
                            ' Serial|serial|first|last|email|state|address|country|zip|phone|city",
                            ' with state placed before address and city placed last.
                            Dim RegInfo(9) As String
                            RegInfo(0) = txtSerial.Text
                            RegInfo(1) = txtFirstName.Text
                            RegInfo(2) = txtLastName.Text
                            RegInfo(3) = txtemail.Text
                            RegInfo(4) = txtState.Text
                            RegInfo(5) = txtAddress.Text
                            RegInfo(6) = cboCountry.Text
                            RegInfo(7) = txtZip.Text
                            RegInfo(8) = txtPhone.Text
                            RegInfo(9) = txtCity.Text


                            Dim regstring As String = String.Join("|", RegInfo)
                            regstring = "New Std Serial|" & regstring
                            ServerConnection.SendKeyedText(PublicKey, regstring, ns)

                            Dim rvalue As Byte() = ServerConnection.ReceiveDecryptedPayload(PublicKey, ns)
                            ' The decrypted reply must be plain ASCII digits, because it is
                            ' converted directly to an Integer and passed on as the server
                            ' response code.
                            Dim currentServerResponse As Integer = CType(System.Text.Encoding.ASCII.GetString(rvalue), Integer)
                            ProgressBar1.Value = 2
                            Dim FoundOutString As String
                            If cmbFoundOut.SelectedIndex = -1 Then
                                FoundOutString = "Not Set"
                            Else
                                FoundOutString = cmbFoundOut.Text
                            End If

                            ProgressBar1.Value = 3
                            ' The activation string is built from the serial, the found-out
                            ' answer, the full product ID and the numeric server response, and
                            ' then passed to ActivationClient.Activate.
                            Dim actString As String = ReturnNewActString(txtSerial.Text, FoundOutString, CStr(FullProductID), currentServerResponse)
                            ActivationClient.Activate(actString)

                            Option1.Enabled = False
                            Option2.Enabled = False
                            cmbFoundOut.Enabled = False

                            frame1.Visible = False
                            Frame4.Visible = True
                            currentStep = 3
                            OKButton.Visible = False ' Will exit on this click.
                            ns.Close()
                        Else
                            ' Unlike the trial path, the dialog stays open at step 2 with OKButton
                            ' visible, so the user can click again to retry.
                            MsgBox("The Activation Server is not responding.  Verify that this computer is connected to the internet, and that your firewall is set to allow activation.  Please try again.  " & ControlChars.CrLf & ControlChars.CrLf & "If this problem persists, please contact technical support at www.vendor.example/support.")

                        End If
                    End If

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Choosing Option1, the trial option, hides and clears the serial box and enables OKButton
    ''' straight away, since no serial is needed.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If CType(eventSender, System.Windows.Forms.RadioButton).Checked Then

            If Option1.Checked Then
                txtSerial.Visible = False
                label1.Visible = False
                OKButton.Enabled = True
                txtSerial.Text = String.Empty
            Else
                txtSerial.Visible = False
                label1.Visible = False
            End If

        End If
    End Sub


    ''' <summary>
    ''' Choosing Option2, the serial option, shows the serial box and disables OKButton. From then
    ''' on txtSerial_TextChanged re-enables it once text is entered.
    ''' </summary>
    Public Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If Option2.Checked Then
            If Option2.Checked Then
                txtSerial.Visible = True
                label1.Visible = True
                OKButton.Enabled = False
            Else
                cmbFoundOut.Focus()
                txtSerial.Visible = False
                label1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The timer turns itself off on its first tick, so it fires at most once per enable.
    ''' </summary>
    Private Sub tmrNeedsActivationCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNeedsActivationCheck.Tick

        tmrNeedsActivationCheck.Enabled = False

    End Sub

    ''' <summary>
    ''' Keeps OKButton in step with the serial box: enabled for any non-empty text, disabled when it
    ''' is empty.
    ''' </summary>
    Private Sub txtSerial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerial.TextChanged
        If txtSerial.Text <> String.Empty Then
            OKButton.Enabled = True
        Else
            OKButton.Enabled = False
        End If
    End Sub

    Private Sub frmRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

End Class
