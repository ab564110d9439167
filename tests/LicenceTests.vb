Imports System.IO
Imports CoreClasses
Imports Xunit

' The licence code against the licence-server stand-in (stubs/LicenceServer) on a free loopback port.
Public Class LicenceTests
    Private Shared Function NewActivation(ByVal port As Integer, ByVal folder As String) As Activation
        Return New Activation("APP", 1, 2, "CyneTia", Nothing, "http://127.0.0.1:" & port & "/", folder, "CYNETIA-ACTIVATION", Nothing, False, False)
    End Function

    <Fact>
    Public Sub TrialRequestIsRefusedAndNoKeyFileIsWritten()
        Dim port As Integer = CoreClassesTests.FreePort()
        LicenceServer.Start(port)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        Dim act As Activation = NewActivation(port, folder)
        act.ConnectivityCheckURL = "http://127.0.0.1:" & port & "/"
        Assert.True(ActivationClient.IsInternetAvailable())

        Dim reg As frmRegister = CoreClasses.Global.RegBox
        reg.Show()
        reg.Option1.Checked = True
        reg.OKButton.PerformClick()
        reg.txtFirstName.Text = "Ada"
        reg.txtLastName.Text = "Lovelace"
        reg.txtemail.Text = "ada@example.org"
        reg.OKButton.PerformClick()

        Assert.Contains("<RSAKeyValue>", CoreClasses.Global.serverPublic)
        Assert.False(reg.ActivateSuccess)
        Assert.Equal(1S, reg.currentStep)
        Assert.False(reg.Option1.Enabled)
        Assert.Equal(Activation.serverResponse.InvalidSerial, ActivationClient.Activate("licence check"))
        Assert.Null(CoreClasses.Global.KeyFile)
        Assert.Empty(Directory.GetFiles(folder))
        reg.RestrictClose = False
        reg.Dispose()
    End Sub

    <Fact>
    Public Sub WrongManualActivationCodeIsRefused()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        NewActivation(CoreClassesTests.FreePort(), folder)
        Using form As New ActivationForm
            ' What Load takes from the system drive's WMI serial, which Mono does not have.
            GetType(ActivationForm).GetField("DriveSerial", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, "3491A2B")
            form.txtSerial.Text = "ABCDE-12345"
            form.txtCode2.Text = "00000-00000"
            Dim dialogs As Integer = 0
            Using closer As New Timer With {.Interval = 200}
                AddHandler closer.Tick, Sub()
                                            ' Mono shows MsgBox as a form nested in MessageBox.
                                            For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                If open.GetType().DeclaringType Is GetType(MessageBox) Then dialogs += 1 : open.Close()
                                            Next
                                        End Sub
                closer.Start()
                GetType(ActivationForm).GetMethod("btnGenerate_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {form.btnDone, EventArgs.Empty})
            End Using
            Assert.Equal(1, dialogs)
            Assert.Null(CoreClasses.Global.KeyFile)
            Assert.False(CoreClasses.Global.RegBox.ActivateSuccess)
            Assert.Empty(Directory.GetFiles(folder))
        End Using
    End Sub
End Class
