' Provides file helpers: read a whole text file, write a string with a looked-up encoding, and a
' one-shot check that deletes a marker file in the application directory.
Imports System
Imports System.IO
Imports System.Text

Public Module fileManipulation
    Public Function GetFileContents(ByVal FullPath As String, _
               Optional ByRef ErrInfo As String = Nothing) As String

        Dim strContents As String
        Dim objReader As StreamReader = Nothing
        strContents = String.Empty
        Try

            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
        Catch ex As Exception
            ' Any failure is rethrown as an ApplicationException carrying only the original
            ' message; Finally still closes the reader when ReadToEnd throws.
            Throw New ApplicationException(ex.Message)
        Finally
            If objReader IsNot Nothing Then objReader.Close()
        End Try
        Return strContents
    End Function


    Public Function SaveTextToFile(ByVal strData As String, _
       ByVal FullPath As String, _
       Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False

        Try
            ' The file is overwritten, not appended; any exception is swallowed and shows only as
            ' a False return.
            Using objWriter As New System.IO.StreamWriter(FullPath, False, System.Text.Encoding.GetEncoding(StringTable.Lookup(82488140)))
                objWriter.Write(strData)
            End Using
            bAns = True
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try

        Return bAns
    End Function

    Public Function isFirstTime(ByVal theFileToDelete As String) As Boolean
        Dim firstTimeUse As Boolean = False

        ' The marker path is the application directory plus a looked-up name; because the file is
        ' deleted when found, only the first call after it appears returns True.
        Dim fileinfo As FileInfo = New FileInfo(My.Application.Info.DirectoryPath & StringTable.Lookup(82488177))
        If fileinfo.Exists Then
            firstTimeUse = True
            fileinfo.Delete()
        End If

        Return firstTimeUse
    End Function

End Module
