Option Strict On
Option Explicit On

Module clsTips
    Public tips As New Collection
    Public CurrentTip As Integer
    Public tip_file As String = "SiteTips.txt"
    Public previoustip As String

    Function GetNextTip() As String
        Dim TempTip As String

        ' Collection is 1-based and Rnd() is in [0,1), so this gives 1 to Count. With no tips
        ' loaded there is no tip to give.
        If tips.Count = 0 Then Return String.Empty
        CurrentTip = CInt(Int(tips.Count * Rnd() + 1))
        TempTip = CStr(tips(CurrentTip))
        'return the new tip

        TempTip = TempTip
        GetNextTip = TempTip

    End Function
    Public Function loadTipsFile(ByRef sFileName As String) As Boolean
        Dim sFileIn As String
        Dim FileNum As Short

        FileNum = CShort(FreeFile())
        If sFileName = vbNullString Then
            loadTipsFile = False
            Exit Function
        End If
        If Dir(sFileName) = vbNullString Then
            loadTipsFile = False
            Exit Function
        End If

        FileOpen(FileNum, sFileName, OpenMode.Input)

        Do Until EOF(FileNum)
            sFileIn = LineInput(FileNum)
            ' Lines are appended without clearing, so loading again keeps the earlier tips as
            ' well.
            tips.Add(sFileIn)
        Loop

        FileClose(FileNum)
        loadTipsFile = True
    End Function
End Module
