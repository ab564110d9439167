''' <summary>
''' Adds a drop shadow to the splash window's class style whenever the operating system reports
''' drop-shadow support.
''' </summary>
Public Class frmSplash

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                ' &H20000 is the Win32 CS_DROPSHADOW style; OR keeps the base class styles.
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If
            Return cp
        End Get
    End Property


End Class
