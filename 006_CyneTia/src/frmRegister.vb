' Runs a multi-step product activation dialog in which the user chooses a partial activation or a
' full one with a serial, fills in contact details, and the form exchanges messages with a server
' over a network stream. OKButton_Click works as a state machine keyed on currentStep (1 = choose
' option and enter serial, 2 = contact details, 3 = finished). It recomputes ActivationType from
' Option1 on every click. Each server exchange opens its own connection with
' JC.Net.makeConnection, sends text keyed with JC.Global.PublicKey, reads back an ASCII reply and
' closes the stream. RestrictClose and ActivateSuccess together decide whether FormClosing asks
' before the dialog may close; the public TrialProblem and ActivationSuccess methods set those
' flags.
Option Strict Off
Option Explicit On

Imports System.Net.Sockets

Friend Class frmRegister
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' 2 when Option1 (partial activation) is checked, otherwise 1 (full activation).
    ''' OKButton_Click reassigns it at the start of every click, and CheckTrialInput demands the
    ''' postal fields only when it is 1.
    ''' </summary>
    Public ActivationType As Short
    Public HasSerial As Boolean
    ''' <summary>
    ''' Wizard position read by OKButton_Click: 1 before the serial is handled, 2 while contact
    ''' details are entered, 3 once sending is done. Because no branch handles 3, a click at that
    ''' stage does nothing.
    ''' </summary>
    Public currentStep As Short
    ''' <summary>
    ''' Once True, FormClosing stops prompting even while RestrictClose is set.
    ''' </summary>
    Public ActivateSuccess As Boolean
    Public Serial As String
    Public exitnow As Boolean
    Public isInternetAvailible As Boolean
    ''' <summary>
    ''' When True, FormClosing asks the user to confirm before closing unless activation has
    ''' succeeded; btnFinish clears it.
    ''' </summary>
    Public RestrictClose As Boolean
    Public showTwindow As Boolean
    ''' <summary>
    ''' Stream for the current exchange; it is replaced on each connect and closed at the end of
    ''' each successful branch.
    ''' </summary>
    Private Client As NetworkStream
    ''' <summary>
    ''' Set by the step-1 server check: 2 for a valid retail key, 3 for a valid web key. Step 2 of a
    ''' full activation passes it as text to ReturnNewActString.
    ''' </summary>
    Private portnum As Integer

    ''' <summary>
    ''' Swaps the wizard panels for the completion panel (Frame4) with only the Finish button
    ''' active. Setting ActivateSuccess lets the form close afterwards without the confirmation
    ''' prompt.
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
    ''' Opens the purchase address stored in the BuyURL resource with the shell's default handler.
    ''' </summary>
    Private Sub btnBuy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuy.Click
        Dim retVal As String = String.Empty
        retVal = My.Resources.BuyURL
        System.Diagnostics.Process.Start(retVal)
    End Sub

    ''' <summary>
    ''' Builds a registry path from the three arguments under a fixed vendor key and reads its
    ''' BuyURL value, first under the machine hive and then under the user hive. For example,
    ''' arguments "R", "S" and "B" give SOFTWARE\...\R\S\B. Returns Nothing when neither hive has
    ''' the key or value.
    ''' </summary>
    Public Function regGetBuyURL(ByVal szReturnURL As String, ByVal szSerial As String, ByVal szBitNum As String) As String
        Dim tmpRetVal As String
        Dim strKey As String
        strKey = "SOFTWARE\FenlaRo\" & szReturnURL & "\" & szSerial & "\" & szBitNum
        tmpRetVal = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & strKey, "BuyURL", Nothing)
        If (tmpRetVal Is Nothing) Then
            tmpRetVal = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & strKey, "BuyURL", Nothing)
        End If
        regGetBuyURL = tmpRetVal
    End Function

    ''' <summary>
    ''' Clearing RestrictClose first means FormClosing will not prompt. Setting a DialogResult on a
    ''' modally shown form closes it.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinish.Click
        RestrictClose = False
        JC.Global.RegBox.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnhelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnhelp.Click
        Help.ShowHelp((Me), Application.StartupPath & My.Resources.helpfilepath, HelpNavigator.Topic, My.Resources.registerfm)
    End Sub

    Public Sub HasTrialProblem()
        TrialProblem()
    End Sub

    ''' <summary>
    ''' When the key test passes with Shift and Control held, opens frmManualRegister. Any serial
    ''' already typed is first copied into JC.Global.KeyFile, which is created if absent, so the
    ''' manual form can use it.
    ''' </summary>
    Private Sub frmRegister_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode Or Keys.A) = Keys.A And e.Shift And e.Control Then
            Dim f As New frmManualRegister
            If txtSerial.Text <> String.Empty Then
                If JC.Global.KeyFile Is Nothing Then
                    JC.Global.KeyFile = New KeyFileType
                End If
                JC.Global.KeyFile.Serial = txtSerial.Text
            End If
            f.Show()
        End If
    End Sub

    ''' <summary>
    ''' Hides StudyForm while registration runs, unless it has already been disposed, then starts
    ''' the wizard at step 1.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not JC.Global.StudyForm.IsDisposed = True Then
            JC.Global.StudyForm.Visible = False
            JC.Global.StudyForm.Hide()
        End If
        currentStep = 1
        txtRegWelcome.Text = My.Resources.regtext2
        txtRegWelcome.Enabled = True
        ' A failure while translating the form's text is swallowed so the dialog still opens with
        ' its default text.
        Try
            translateLanguage(Me, ToolTip1)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Forces the serial path: Option1 is disabled and Option2 checked, which also shows the serial
    ''' box through Option2_CheckedChanged. OK stays disabled until a serial is typed, and
    ''' RestrictClose makes closing ask for confirmation.
    ''' </summary>
    Public Sub TrialProblem()
        RestrictClose = True
        Option1.Enabled = False
        Option2.Checked = True
        txtRegWelcome.Enabled = True
        cmbFoundOut.Enabled = True
        OKButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, showing its message,
    ''' focusing that field and returning False. Name and email are always required. Phone, address,
    ''' city, state, zip and a country selection are also required for a full activation
    ''' (ActivationType 1).
    ''' </summary>
    Public Function CheckTrialInput() As Boolean
        If txtFirstName.Text = String.Empty Then
            CheckTrialInput = False
            MsgBox(My.Resources.enterfirstfv, MsgBoxStyle.OkOnly, String.Empty)
            Me.txtFirstName.Focus()
        ElseIf txtLastName.Text = String.Empty Then
            CheckTrialInput = False
            MsgBox(My.Resources.enterlastfv, MsgBoxStyle.OkOnly, String.Empty)
            Me.txtLastName.Focus()
        ElseIf txtemail.Text = String.Empty Or txtemail.Text.Contains("@") = False Or txtemail.Text.Contains(".") = False Then
            CheckTrialInput = False
            MsgBox(My.Resources.enteremailfv, MsgBoxStyle.OkOnly, String.Empty)
            Me.txtemail.Focus()
        Else
            If ActivationType = 1 Then 'Only verify if this is a full activation
                If txtPhone.Text = String.Empty Then
                    CheckTrialInput = False
                    MsgBox(My.Resources.enterphonenumfv, MsgBoxStyle.OkOnly, String.Empty)
                    Me.txtPhone.Focus()
                    Exit Function
                ElseIf txtAddress.Text = String.Empty Then
                    CheckTrialInput = False
                    MsgBox(My.Resources.enteraddressfv, MsgBoxStyle.OkOnly, String.Empty)
                    Me.txtAddress.Focus()
                    Exit Function
                ElseIf txtCity.Text = String.Empty Then
                    CheckTrialInput = False
                    MsgBox(My.Resources.entercityfv, MsgBoxStyle.OkOnly, String.Empty)
                    Me.txtCity.Focus()
                    Exit Function
                ElseIf txtState.Text = String.Empty Then
                    CheckTrialInput = False
                    MsgBox(My.Resources.enterstatefv, MsgBoxStyle.OkOnly, String.Empty)
                    Me.txtState.Focus()
                    Exit Function
                ElseIf txtZip.Text = String.Empty Then
                    CheckTrialInput = False
                    MsgBox(My.Resources.enterzipfv, MsgBoxStyle.OkOnly, String.Empty)
                    Me.txtZip.Focus()
                    Exit Function
                ElseIf cboCountry.SelectedIndex = -1 Then
                    CheckTrialInput = False
                    MsgBox(My.Resources.entercountryfv, MsgBoxStyle.OkOnly, String.Empty)
                    cboCountry.Focus()
                    Exit Function
                End If
            End If
            CheckTrialInput = True
        End If
    End Function
    ''' <summary>
    ''' Asks every open form of the application to close in turn; each form's own FormClosing
    ''' handler can still cancel.
    ''' </summary>
    Public Sub UnloadAllForms()
        Dim frm As Form
        For Each frm In My.Application.OpenForms
            frm.Close()
        Next frm
    End Sub
    ''' <summary>
    ''' by keeps its default value when no prompt is shown, which never equals Cancel, so the close
    ''' goes ahead. The close is cancelled only when RestrictClose is set, activation has not
    ''' succeeded, and the user picks Cancel.
    ''' </summary>
    Private Sub frmRegister_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim by As MsgBoxResult
        Dim Cancel As Boolean = e.Cancel
        Dim UnloadMode As CloseReason = e.CloseReason
        If RestrictClose = True Then
            If ActivateSuccess = False Then
                by = MsgBox(My.Resources.failactquestion, MsgBoxStyle.OkCancel, My.Resources.activationfm)
            End If
            If by = MsgBoxResult.Cancel Then
                Cancel = True
            End If
        End If
        e.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Advances the wizard one step per click. Partial and full activation take different routes at
    ''' both step 1 and step 2.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        'Start Activation on server... then return
        Dim Data() As Byte
        Dim Action As String
        Dim sr As JC.Net.serverResponse
        Dim id As Integer
        If Option1.Checked Then
            ActivationType = 2
        Else
            ActivationType = 1
        End If

        Select Case currentStep
            Case 1
                JC.Global.ErrLog("Enter Serial Number", My.Resources.Logerror)
                ' Partial activation makes no server contact here. It goes straight to the name
                ' and email fields with the optional group hidden and the choice controls locked.
                If ActivationType = 2 Then
                    JC.Global.ErrLog("Activating via Partial Activation", My.Resources.Logerror)
                    JC.Global.ErrLog("User has a serial and wants to start the activation process.", My.Resources.Logerror)
                    frame1.Visible = False
                    Frame3.Visible = True
                    currentStep = 2
                    txtSerial.Enabled = False
                    gbOptional.Visible = False
                    Option1.Enabled = False
                    Option2.Enabled = False
                    cmbFoundOut.Enabled = False
                    txtFirstName.Enabled = True
                    txtLastName.Enabled = True
                    txtemail.Enabled = True
                    txtFirstName.Focus()
                Else
                    JC.Global.ErrLog("Manual Registration begin.", My.Resources.Logerror)
                    JC.Global.ErrLog("Manual Registration requires a serial number and a connection to the server.", My.Resources.Logerror)
                    'Make shure we have a connection to the server.
                    Client = JC.Net.makeConnection
                    JC.Global.ErrLog("Made Connection.", My.Resources.Logerror)
                    If Client Is Nothing Then
                        JC.Global.ErrLog("Could not connect to the server.", My.Resources.Logerror)
                        MsgBox(My.Resources.noconactiveforminetav, MsgBoxStyle.OkOnly, String.Empty)
                    Else ' We connected to the server so lets get this show on the road
                        gbOptional.Visible = True
                        JC.Global.ErrLog("Sending Serial to server..", My.Resources.Logerror)
                        'First we send the serial number and wait for a response.
                        JC.Online.sendText(JC.Global.PublicKey, My.Resources.sshisfromserident & txtSerial.Text, Client)
                        JC.Global.ErrLog("sent serial to server.", My.Resources.Logerror)
                        Dim st As String
                        'GOT RESPONSE FROM SERVER, LETS DO SOME HOMEWORK BEFORE ACTING
                        st = System.Text.Encoding.ASCII.GetString(JC.Online.receiveData(JC.Global.PublicKey, Client))  'Server sends the first response.

                        JC.Global.ErrLog("got data from the server", My.Resources.Logerror)
                        'DECODE AND ACCTION
                        JC.Global.ErrLog("analysing what the server sent back", My.Resources.Logerror)
                        ' The reply is classified before the stream is closed; ProcessReturn also
                        ' receives the open client and may still use it.
                        Action = JC.Activate.getAction(st)
                        sr = JC.Activate.ProcessReturn(st, Action, Client) 'Was the serial valid? For example.
                        JC.Global.ErrLog("serial analysed", My.Resources.Logerror)
                        Client.Close()
                        JC.Global.ErrLog("connection closed", My.Resources.Logerror)
                        Select Case sr
                            ' A retail key moves to the contact step and records 2 in portnum.
                            Case JC.Net.serverResponse.ValidRetailKey
                                JC.Global.ErrLog("serial was a valid retail key", My.Resources.Logerror)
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
                                portnum = 2
                            ' A web key skips the contact step entirely and jumps to the finished
                            ' panel (step 3) with the OK button hidden.
                            Case JC.Net.serverResponse.ValidWebKey
                                JC.Global.ErrLog("serial was valid for web key", My.Resources.Logerror)
                                Option1.Enabled = False
                                Option2.Enabled = False
                                cmbFoundOut.Enabled = False
                                frame1.Visible = False
                                Frame4.Visible = True
                                currentStep = 3
                                OKButton.Visible = False
                                portnum = 3
                            ' Trial and invalid results only show a message and leave currentStep
                            ' at 1, so the serial can be corrected and OK pressed again.
                            Case JC.Net.serverResponse.ValidTrialKey
                                JC.Global.ErrLog("serail is valid trial.. not sure how we arrived here.", My.Resources.Logerror)
                                MsgBox(My.Resources.phoneverifysupport, MsgBoxStyle.OkOnly, String.Empty)
                            Case JC.Net.serverResponse.InvalidSerial
                                JC.Global.ErrLog("serial was invalid.", My.Resources.Logerror)
                                MsgBox(My.Resources.invalidserialreg, MsgBoxStyle.OkOnly, String.Empty)
                        End Select
                    End If
                End If
            Case 2
                JC.Global.ErrLog("We have enough info to finish .. either doing a full or a Web based registration.", My.Resources.Logerror)
                ' Partial activation: after validation the step is set to 3 and OK is hidden
                ' before connecting. If the connection fails the wizard cannot go back, and
                ' DialogResult Abort is set instead, which still passes through FormClosing.
                If ActivationType = 2 Then
                    JC.Global.ErrLog("Doing a Web based registration since we already have info about the serial key. Just send off the contact info and report that to the server.", My.Resources.Logerror)
                    If CheckTrialInput() Then
                        txtFirstName.Enabled = False
                        txtLastName.Enabled = False
                        txtemail.Enabled = False
                        Frame3.Visible = False
                        Frame4.Visible = True

                        currentStep = 3
                        OKButton.Visible = False
                        ProgressBar1.Value = 0
                        ' Four stages of progress: connected, message built, reply received, reply
                        ' processed.
                        ProgressBar1.Maximum = 4
                        'Just send the serial number, then contact info and then send that off to the server and we are done.
                        JC.Global.ErrLog("Making connection for initial sending..", My.Resources.Logerror)
                        Client = JC.Net.makeConnection
                        If Client IsNot Nothing Then
                            JC.Global.ErrLog("Connection Sucessfull. Begin sending.", My.Resources.Logerror)
                            ProgressBar1.Value = 1
                            Dim cntry, temp As String

                            ' The value sent in the country slot comes from cmbFoundOut. When
                            ' nothing is selected, the errornodata resource text is sent.
                            If cmbFoundOut.SelectedIndex = -1 Then
                                cntry = My.Resources.errornodata
                            Else
                                cntry = cmbFoundOut.Text
                            End If
                            JC.Global.ErrLog("getting newactstring", My.Resources.Logerror)
                            ' Builds the activation message. After the marker come osserial, first
                            ' name, last name, email, the MAC parts joined with ".", OS, RAM,
                            ' Language, CPU, Video, the cmbFoundOut value, CPUmaxSpeed and
                            ' Affiliate, each joined by the separator resource. This order is the
                            ' order sent.
                            temp = My.Resources.sshisfromserident & JC.Global.ActivationInfo.osserial & My.Resources.separator & txtFirstName.Text & My.Resources.separator & txtLastName.Text & My.Resources.separator & txtemail.Text & My.Resources.separator & String.Join(".", JC.Global.ActivationInfo.mac) & My.Resources.separator & JC.Global.ActivationInfo.OS & My.Resources.separator & JC.Global.ActivationInfo.RAM & My.Resources.separator & JC.Global.ActivationInfo.Language & My.Resources.separator & JC.Global.ActivationInfo.CPU & My.Resources.separator & JC.Global.ActivationInfo.Video & My.Resources.separator & cntry & My.Resources.separator & JC.Global.ActivationInfo.CPUmaxSpeed & My.Resources.separator & JC.Global.ActivationInfo.Affiliate
                            ProgressBar1.Value = 2
                            JC.Global.ErrLog("sending to server", My.Resources.Logerror)
                            ' The sshisactivationis marker is placed in front of the already
                            ' prefixed text, so the message carries both markers.
                            JC.Online.sendText(JC.Global.PublicKey, My.Resources.sshisactivationis & temp, Client)
                            JC.Global.ErrLog("sent, waiting", My.Resources.Logerror)
                            Dim st As String
                            st = System.Text.Encoding.ASCII.GetString(JC.Online.receiveData(JC.Global.PublicKey, Client))  'Server sends the first response.
                            JC.Global.ErrLog("got data from the server", My.Resources.Logerror)
                            ProgressBar1.Value = 3
                            JC.Global.ErrLog("analysing getting what the server returned", My.Resources.Logerror)
                            Action = JC.Activate.getAction(st)
                            JC.Activate.ProcessReturn(st, Action, Client)
                            ProgressBar1.Value = 4
                            Client.Close()
                        Else
                            MsgBox(My.Resources.noconactiveforminetav, MsgBoxStyle.OkOnly, String.Empty)
                            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
                        End If
                    End If
                Else 'Otherwise a full registration, then a Web Registration
                    ' Full activation: the step only advances to 3 after a successful connection,
                    ' so a failed connect leaves the user at step 2 to retry.
                    If CheckTrialInput() Then
                        Dim areparam() As String
                        Dim param As String
                        ProgressBar1.Value = 0
                        ProgressBar1.Maximum = 5
                        'Send the info to the server
                        Client = JC.Net.makeConnection
                        If Client IsNot Nothing Then
                            ProgressBar1.Value = 1
                            ' Ten fields, indices 0 to 9, joined with the separator resource;
                            ' their order here is the order sent.
                            ReDim areparam(9)
                            areparam(0) = txtSerial.Text
                            areparam(1) = txtFirstName.Text
                            areparam(2) = txtLastName.Text
                            areparam(3) = txtemail.Text
                            areparam(4) = txtState.Text
                            areparam(5) = txtAddress.Text
                            areparam(6) = cboCountry.Text
                            areparam(7) = txtZip.Text
                            areparam(8) = txtPhone.Text
                            areparam(9) = txtCity.Text
                            param = String.Join(My.Resources.separator, areparam)
                            param = My.Resources.sshisfromserident & param
                            JC.Online.sendText(JC.Global.PublicKey, param, Client)
                            Data = JC.Online.receiveData(JC.Global.PublicKey, Client) 'Flags the confirm the receipt of data
                            ' With Option Strict Off the ASCII reply is converted implicitly to
                            ' Integer, so it must be numeric text or the conversion throws.
                            id = System.Text.Encoding.ASCII.GetString(Data)
                            ProgressBar1.Value = 2
                            Dim cntry, temp As String
                            If cmbFoundOut.SelectedIndex = -1 Then
                                cntry = My.Resources.errornodata
                            Else
                                cntry = cmbFoundOut.Text
                            End If
                            ProgressBar1.Value = 3
                            'Now we finished the editboxes, time to send off the finishing touches. Affiliate and the reply input from the user.
                            temp = JC.Activate.ReturnNewActString(txtSerial.Text, cntry, CStr(portnum), id)
                            JC.Net.SendToServer(temp)
                            'Do not do anything with data now because all we have done at this point is send the required registration info.
                            Option1.Enabled = False
                            Option2.Enabled = False
                            cmbFoundOut.Enabled = False
                            frame1.Visible = False
                            Frame4.Visible = True
                            currentStep = 3
                            OKButton.Visible = False
                            Client.Close()
                        Else
                            MsgBox(My.Resources.noconactiveforminetav, MsgBoxStyle.OkOnly, String.Empty)
                        End If
                    End If

                End If
        End Select
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both checking and unchecking, so the early return keeps only the
    ''' check event. Choosing Option1 hides the serial box, enables OK without a serial and clears
    ''' any typed serial.
    ''' </summary>
    Private Sub Option_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Option1.CheckedChanged
        If DirectCast(sender, WrappingRadioButton).Checked = False Then
            Return
        End If

        If Option1.Checked Then
            txtSerial.Visible = False
            label1.Visible = False
            OKButton.Enabled = True
            txtSerial.Text = String.Empty
        Else
            txtSerial.Visible = False
            label1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Choosing the serial option shows the serial box and disables OK; txtSerial_TextChanged
    ''' re-enables it once text is entered.
    ''' </summary>
    Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If Option2.Checked Then
            If Option2.Checked Then
                txtSerial.Visible = True
                label1.Visible = True
                OKButton.Enabled = False 'Disable ok button so that user can only press ok when they type in the serial number.
            Else
                cmbFoundOut.Focus()
                txtSerial.Visible = False
                label1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the timer off on its first tick, so it fires at most once per enabling.
    ''' </summary>
    Private Sub tmrNeedsActivationCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNeedsActivationCheck.Tick
        tmrNeedsActivationCheck.Enabled = False
    End Sub

    ''' <summary>
    ''' Ties OK to the serial box: it is enabled exactly when the box holds any text, even a single
    ''' space.
    ''' </summary>
    Private Sub txtSerial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerial.TextChanged
        If txtSerial.Text <> String.Empty Then
            OKButton.Enabled = True
        Else
            OKButton.Enabled = False
        End If
    End Sub

    Private Sub frmRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub
End Class
