Public Class ActivationForm : Inherits System.Windows.Forms.Form
    Private DriveSerial As String


    Private Sub ActivationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call New clsLanguage().translateControl(clsLanguage.translationMatrix, Me, Nothing)

        If KeyFile IsNot Nothing AndAlso KeyFile.Serial <> String.Empty Then
            txtSerial.Text = KeyFile.Serial
        End If
        Dim toto As String = Now.DayOfYear & DriveID.getDriveSerial(IO.Path.GetPathRoot(Environment.GetFolderPath(Environment.SpecialFolder.System)))

        If toto.Length > 7 Then toto = toto.Substring(0, 7)
        Dim toto2 As String = Cipher.jc1(toto)
        DriveSerial = toto
        txtCode.Text = String.Empty
        For i = 0 To toto2.Length - 1
            If i Mod 5 = 0 And i > 0 Then
                txtCode.Text &= "-" & toto2.Chars(i)
            Else
                txtCode.Text &= toto2.Chars(i)
            End If
        Next
    End Sub
    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        If txtSerial.Text = String.Empty Then
            MsgBox("You did not enter your registration serial", MsgBoxStyle.OkOnly, String.Empty)
            Exit Sub
        End If

        Dim driveMd5 As String = Cipher.Encrypt(DriveSerial)
        driveMd5 = driveMd5.ToLower
        Dim alderix() As String = {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}
        Dim hout As String = String.Empty
        For i = 0 To driveMd5.Length - 1
            If Array.IndexOf(alderix, Convert.ToString(driveMd5.Chars(i))) > -1 Then hout &= driveMd5.Chars(i)
        Next

        If txtCode2.Text.Replace("-", String.Empty).Trim.ToLower = hout Then
            StoreRegistrationInfo()
            Me.Close()
        Else
            MsgBox("Wrong Activation Code", MsgBoxStyle.OkOnly, String.Empty)
        End If
    End Sub

    Private Sub StoreRegistrationInfo()
        If txtSerial.Text = String.Empty Then
            MsgBox("You did not enter your registration serial", MsgBoxStyle.OkOnly, String.Empty)
            Exit Sub
        End If
        If KeyFile Is Nothing Then KeyFile = New KeyFileType
        KeyFile.Serial = txtSerial.Text.Replace("-", String.Empty).Replace(" ", String.Empty).Trim
        KeyFile.ActivationCode = "AKTIVASYON_KODU_" & KeyFile.Serial & "_STOP_ASKING_WASTING_PRECIOUS_TIME"
        KeyFile.MACaddresses = ActivationInfo.mac
        KeyFile.istrial = False
        KeyFile.ErrorType = String.Empty
        KeyFile.ActivationProblem = False


        RegBox.ActivationSuccess()
        Activation.WriteKeyFile(KeyFile)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
