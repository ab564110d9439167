Imports System.IO

Public Class Update

    ''' <summary>
    ''' Reads key=value lines from the text at updateURL into an UpdateInformation, leaving
    ''' unmatched fields at their defaults; version is -1 when nothing is fetched or any parse step
    ''' throws.
    ''' </summary>
    Public Shared Function getUpdateInfo(ByVal curVersion As Integer, ByVal updateURL As String) As UpdateInformation
        Dim ret As New UpdateInformation
        Try
            Dim str As String = GetHTMLFromURL(updateURL)
            ' GetHTMLFromURL returns an empty string on any failure, so this case falls through to
            ' the -1 result after the Try block.
            If str = String.Empty Then
                'something is wrong
            Else
                str = str.Replace("#--------------------", String.Empty) 'strip commented portion 
                ' Splitting on both separators accepts text with either CRLF or LF line endings.
                Dim serverData() As String = str.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
                For Each line In serverData
                    ' A limit of 2 keeps later equals signs in the value, so "updateurl=a=b"
                    ' yields key "updateurl" and value "a=b"; keys match case-insensitively and
                    ' unknown keys are ignored.
                    Dim details() As String = line.Split(New Char() {"="c}, 2)
                    Select Case details(0).ToLower
                        Case "version"
                            ' A non-numeric value, or a "version" line with no equals sign, throws
                            ' here and ends in the -1 result.
                            ret.version = CInt(details(1))
                        Case "forced"
                            ret.forced = Convert.ToBoolean(details(1))
                        Case "updateurl"
                            ret.updateURL = details(1)
                    End Select
                Next
                Return ret
            End If
        Catch ex As Exception
            ret.version = -1
            Return ret
        End Try
        ret.version = -1
        Return ret
    End Function

    Public Shared Function DownloadFile(ByVal url As String, ByVal dest As String) As Boolean
        Dim status As String = String.Empty
        Dim ret As Boolean
        Try
            ' A bare file name has an empty directory part, so no folders are created for it.
            If Path.GetDirectoryName(dest) <> String.Empty Then CreateMultiDirs(Path.GetDirectoryName(dest)) 'ensure destination folder exists
            Dim client As New Net.WebClient
            client.DownloadFile(url, dest)
            ret = True
        Catch ex As Exception
            ret = False
        End Try
        Return ret
    End Function

    Public Structure UpdateInformation
        Dim version As Integer
        Dim forced As Boolean
        Dim updateURL As String
    End Structure

    ''' <summary>
    ''' Creates each folder level in turn by cutting at each backslash: "C:\a\b" creates "C:\", then
    ''' "C:\a\", then "C:\a\b".
    ''' </summary>
    Private Shared Sub CreateMultiDirs(ByVal path As String)
        Dim keepgoing As Boolean = True
        Dim cDir As String = String.Empty
        While keepgoing
            keepgoing = False
            If InStr(path, "\") > 0 Then
                keepgoing = True
                cDir &= path.Substring(0, InStr(path, "\"))
                path = path.Substring(InStr(path, "\"))
                If Not System.IO.Directory.Exists(cDir) Then System.IO.Directory.CreateDirectory(cDir)
            Else
                cDir &= path
                If Not System.IO.Directory.Exists(cDir) Then System.IO.Directory.CreateDirectory(cDir)
            End If
        End While
    End Sub

    Private Shared Function GetHTMLFromURL(ByVal url As String) As String
        Dim html As String = String.Empty
        Try
            Dim req As Net.HttpWebRequest = CType(Net.WebRequest.Create(url), Net.HttpWebRequest)
            Dim resp As Net.HttpWebResponse = CType(req.GetResponse(), Net.HttpWebResponse)
            Using reader As StreamReader = New StreamReader(resp.GetResponseStream())
                html = reader.ReadToEnd()
            End Using
        Catch ex As Exception
            'return blank
        End Try
        Return html 'return retreived html
    End Function

End Class
