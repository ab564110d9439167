Friend NotInheritable Class TrialNoticeForm
    Private Sub GetFullVersion(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        Dim URL As String = String.Empty
        If IS_REG_NOW_APP Then
            URL = ReadRegistryValue("Reg Now", Me.ProductName, "PRODUCT_VERSION")  'Keep this piece
            ' VB treats Nothing as equal to String.Empty, so the fallback page is also used when
            ' neither registry key exists.
            If URL = String.Empty Then URL = "http://trial.example/buy.php"   'Backup if can't get it from registry
        Else
            URL = URL
        End If
        Process.Start(URL)
    End Sub


    ''' <summary>
    ''' Reads InstallLocation from HKLM, then from the Wow6432Node copy, and returns Nothing if both
    ''' are absent.
    ''' </summary>
    Public Function ReadRegistryValue(ByVal companyname As String, ByVal productname As String, ByVal productversion As String) As String
        Dim gday As String
        Dim path As String

        path = "Software\" & companyname & " " & productname & " " & productversion

        'Get the value from the one that would be used if on 64-bit (ie, the live registry value)
        gday = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & path, "InstallLocation", Nothing)

        'if we don't find this key...
        If gday Is Nothing Then
            'get the value from the wow6432 node (32-bit software on 64-bit systems has its info redirected here from the live registry)
            gday = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\" & path, "InstallLocation", Nothing)
        End If

        Return gday
    End Function

    Private Sub GetFullVersion2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Close()
    End Sub
    Private Sub TrialPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call New clsLanguage().translateLanguage(Me, _toolTip)
        Dim d As Date = KeyFile.trialStartdate.Add(New TimeSpan(30, 0, 0, 0))
        ' TotalDays is fractional, so the label can read "Time left: 12.5 Days", and it goes
        ' negative once the 30 days pass.
        lblTimeLeft.Text = "Time left: " & (d.Subtract(Now).TotalDays) & " Days"
    End Sub

    ''' <summary>
    ''' Opens the register dialog modally with Option2 preselected.
    ''' </summary>
    Public Sub OnEnterSerialClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterFullSerial.Click
        RegBox = New frmRegister
        RegBox.Option1.Hide()
        RegBox.Option2.Checked = True
        RegBox.ShowDialog()
    End Sub


End Class
