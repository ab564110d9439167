Imports System.Net
Imports System.IO

Namespace JC
''' <summary>
''' Shared helpers that read a key=value update descriptor over HTTP and download a file to disk,
''' reporting failure through return values (version -1 or False) rather than by throwing.
''' </summary>
Public Class Update
    ''' <summary>
    ''' Result of getUpdateInfo: a version of -1 means the descriptor could not be read or parsed,
    ''' and fields whose keys never appear keep their defaults (0, False, Nothing).
    ''' </summary>
    Structure UpdateInformation
        Public version As Integer
        Public forced As Boolean
        Public updateURL As String
    End Structure
    ''' <summary>
    ''' 读取根目录文件更新信息
    ''' </summary>
    ''' <param name="version">当前版本号</param>
    ''' <param name="url">服务器地址</param>
    Public Shared Function getUpdateInfo(ByVal version As Integer, ByVal url As String) As UpdateInformation
        Dim info As UpdateInformation
        info = New UpdateInformation
        Try
            Dim updateinf As String = ReadFile(url)
            ' ReadFile returns an empty string on any network failure, so an empty body falls
            ' through to the version -1 return at the end.
            If updateinf <> String.Empty Then
                updateinf = updateinf.Replace(vbTab, String.Empty)
                ' Keys are trimmed and compared case-insensitively, unknown keys are ignored, and
                ' a repeated key overwrites the earlier value.
                For Each row As String In updateinf.Split(vbCrLf)
                    ' The limit of 2 keeps any further '=' inside the value, such as one in a URL
                    ' query string; a recognized key with no '=' makes col(1) throw, which the
                    ' catch turns into version -1.
                    Dim col As String() = row.Split(New Char() {"="c}, 2)
                    Select Case col(0).Trim().ToLower()
                        Case "version"
                            info.version = CInt(col(1))
                        Case "forced"
                            info.forced = Convert.ToBoolean(col(1))
                        Case "updateurl"
                            info.updateURL = col(1)
                    End Select
                Next
                Return info
            End If
        Catch ex As Exception
            ' Fields parsed before the failure stay set, but version -1 tells the caller to ignore
            ' the whole result.
            info.version = -1
            Return info
        End Try
        info.version = -1
        Return info
    End Function

    Public Shared Function DownloadFile(ByVal url As String, ByVal path As String) As Boolean
        Dim err As String = String.Empty
        Try
            ' Missing parent folders are created first; a bare file name has an empty directory
            ' part and skips this step.
            If IO.Path.GetDirectoryName(path) <> String.Empty Then MakeDir(IO.Path.GetDirectoryName(path))
            Dim wc As New WebClient
            wc.DownloadFile(url, path)
            Return True
        Catch ex As Exception
            Dim mex As Exception = ex
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds the path one backslash-separated segment at a time and creates each prefix that is
    ''' missing. Example: "C:\a\b" gives "C:\" with remainder "a\b", then "C:\a\" with remainder
    ''' "b", then "C:\a\b". InStr is 1-based, so Substring(0, InStr) keeps the backslash in the
    ''' prefix and Substring(InStr) drops it from the remainder.
    ''' </summary>
    Private Shared Sub MakeDir(ByVal szPath As String)
        '创建不存在的目录结构
        Dim sDirTemp As String
        Dim bLoop As Boolean
        bLoop = True
        sDirTemp = String.Empty
        While bLoop
            bLoop = False
            If InStr(szPath, "\") > 0 Then
                bLoop = True
                'search more "\" 
                sDirTemp = sDirTemp + szPath.Substring(0, InStr(szPath, "\"))
                szPath = szPath.Substring(InStr(szPath, "\"))
                If Not Directory.Exists(sDirTemp) Then Directory.CreateDirectory(sDirTemp)
            Else
                sDirTemp = sDirTemp + szPath
                If Not Directory.Exists(sDirTemp) Then Directory.CreateDirectory(sDirTemp)
            End If
        End While
    End Sub

    ''' <summary>
    ''' Performs an HTTP GET and returns the whole response body as text; any exception leaves the
    ''' result empty, which getUpdateInfo treats as no update information.
    ''' </summary>
    Private Shared Function ReadFile(ByVal Url As String) As String
        Dim sResult As String = String.Empty
        Try
            Dim myReq As HttpWebRequest = DirectCast(HttpWebRequest.Create(Url), HttpWebRequest)
            Dim HttpWResp As HttpWebResponse = DirectCast(myReq.GetResponse(), HttpWebResponse)
            Using myreader As New StreamReader(HttpWResp.GetResponseStream())
                sResult = myreader.ReadToEnd()
            End Using
        Catch ex As Exception
            Dim mex As Exception = ex
            Application.DoEvents()
        End Try
        ReadFile = sResult
    End Function
End Class
End Namespace
