' Trial reminder form: on load it translates its controls and shows the days left in a 30-day
' trial counted from the key file's start date. Its buttons open a purchase page in the default
' browser, close the form and show the global study form, or open a registration dialog.
' regGetBuyURL reads a BuyURL registry value.
Partial Friend Class frmContinueTrial
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click

        Dim Url As String = String.Empty
        Url = "http://www.vendor.example/buy_now.php"
        Process.Start(Url)

    End Sub

    Public Function regGetBuyURL(ByVal Version As String, ByVal Status As String, ByVal Client As String) As String

        Dim SubKey As String = "SOFTWARE\Classes\" & Version & "-" & Status & "-" & Client
        ' GetValue returns Nothing when the key is absent, and the vbNullString default also gives
        ' Nothing when the value is missing, so both cases fall through to the machine hive.
        Dim sRegVal As String = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\" & SubKey, "BuyURL", vbNullString)
        If sRegVal Is Nothing Then
            sRegVal = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & SubKey, "BuyURL", vbNullString)
        End If
        regGetBuyURL = sRegVal

    End Function

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Close()
        OBVATO.Global.StudyForm.Show()
    End Sub

    Private Sub frmContinueTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Translate
        translateLanguage(Me, Me.ToolTip1)

        Dim d As Date = DateAdd(DateInterval.Day, 30, OBVATO.Global.KeyFile.trialStartdate)
        ' DateDiff counts day boundaries. For example, a start 10 days ago gives 20, and the
        ' number goes negative once the trial has passed.
        lblTimeLeft.Text = "You have " & DateDiff(DateInterval.Day, Now, d) & " days left in the trial period."
    End Sub

    Public Sub btnEnterFullSerial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnterFullSerial.Click
        OBVATO.Global.RegBox = New frmRegister
        OBVATO.Global.RegBox.Option1.Hide()
        OBVATO.Global.RegBox.Option2.Checked = True
        ' ShowDialog blocks until the registration dialog closes, so the study form is shown
        ' afterwards whatever the dialog's outcome.
        OBVATO.Global.RegBox.ShowDialog()
        OBVATO.Global.StudyForm.Visible = True
    End Sub
End Class
