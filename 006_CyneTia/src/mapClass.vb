Imports System.Drawing.Drawing2D
Class mapClass
    ''' <summary>
    ''' Bounds run 0 to 500, but loading, saving and clearing touch only indices 1 to 500, so row
    ''' and column 0 stay unused.
    ''' </summary>
    Public map(500, 500) As Short
    Public test As Short 'temp
    Public filename As String
    Public level As Short
    Public Sub LoadMap()
        Dim X As Short, Y As Short, b As Short
        Try
            ' The file is chosen by the level number, so level 3 opens 3.blf in the application
            ' directory.
            FileOpen(1, My.Application.Info.DirectoryPath & "\" & CStr(level) & ".blf", OpenMode.Binary)
            Seek(1, 1)
            Seek(1, 1)
            For X = 1 To 500
                For Y = 1 To 500
                    ' Each Short takes two bytes and is read with Y varying fastest, the same
                    ' order saveMap writes them.
                    FileGet(1, b)
                    map(X, Y) = b
                Next
            Next

        Catch ex As Exception
            ' On failure, cells read before the error keep their new values.
            MsgBox(ex.Message)
        Finally
            FileClose(1)
        End Try
    End Sub
    Public Sub ClearMap()
        Dim X As Short, Y As Short
        For X = 1 To 500
            For Y = 1 To 500
                map(X, Y) = 1
            Next
        Next
    End Sub
    Public Sub saveMap()

        Dim X As Short, Y As Short, s As String = String.Empty, offset As Integer = 1024
        FileOpen(1, My.Application.Info.DirectoryPath & "\" & CStr(level) & ".blf", OpenMode.Binary)
        Seek(1, 1)
        For X = &H1 To &H1F4
            For Y = &H1 To &H1F4
                FilePut(1, map(X, Y))
            Next
        Next
        offset = offset + Len(s) 'for adding a BLF header.
        FileClose(1)
    End Sub
    Public Function getSingleTile(ByRef i As Short, ByRef j As Short) As Short
        getSingleTile = 0
        ' Zero or negative indices yield 0, so getSingleTile(0, 5) returns 0.
        If i > 0 And j > 0 Then getSingleTile = map(i, j)
    End Function
    Public Sub build(ByRef i As Short, ByRef j As Short, ByRef t As Short)
        map(i, j) = t
    End Sub
End Class
