Imports System.IO

''' <summary>
''' State shared by the licence, register and update classes of this library. Friend, so that a
''' program importing CoreClasses keeps binding [Global] to its own module.
''' </summary>
Friend Module [Global]

    Public productName As String
    Public TrialProductID As Integer
    Public FullProductID As Integer
    ''' <summary>The product the register dialog is asking for: TrialProductID or FullProductID.</summary>
    Public ProductID As Integer
    Public RegBox As frmRegister
    Public serverList As New List(Of ConnectionInfo)
    Public BuyURL As String
    Public _RegIcon As Icon
    Public frmSplash As Form
    Public KeyFile As KeyFileType = Nothing
    Public KeyFileLoc As String
    Public ActivationInfo As ActInfo
    Public serverPublic As String
    Public PublicKey As String
    Public LogAvailable As Boolean = False
    Public applog As FileStream
    Public AppStart As Date
    ''' <summary>When True the register dialog's buy link is read from the registry under Publisher\AppName\AppVer.</summary>
    Public IS_REG_NOW_APP As Boolean
    Public Publisher As String
    Public AppName As String
    Public AppVer As String
    Public checkURL As String = "http://connectivity-check.example"

    Public Function ErrLog(ByVal errmsg As String, ByVal funcname As String) As Boolean
        Try
            If LogAvailable Then
                Dim byApp As Byte() = System.Text.Encoding.ASCII.GetBytes(Now.Subtract(AppStart).ToString() & vbTab & funcname & vbTab & errmsg & vbNewLine)
                applog.Write(byApp, 0, byApp.Length)
                applog.Flush()
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

End Module
