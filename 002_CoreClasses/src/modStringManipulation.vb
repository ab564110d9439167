Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' Independent helpers: one tests for a substring at a position, one strips certain control and
''' symbol characters from both ends, and one writes text to a UTF-8 file. Others turn an Integer
''' into four bytes, decode UTF-8 bytes, or pull plain text from an RTF file. No state is shared
''' between them.
''' </summary>
Public Module modStringManipulation

    Function containsLeftMatch(ByVal theString As String, ByVal startingPoint As Long, ByVal searchingFor As String) As Boolean
        ' Mid is 1-based, so containsLeftMatch("abcdef", 3, "cd") compares "cd" with "cd" and
        ' returns True.
        Return Mid(theString, startingPoint, searchingFor.Length) = searchingFor
    End Function

    Public Function TrimAM(ByRef str_Renamed As String) As String
        Dim firstChar As String = Left(str_Renamed, 1)
        Dim lastChar As String = Right(str_Renamed, 1)

        ' str_Renamed is ByRef, so the caller's variable is trimmed too. For example, "#$12%"
        ' loses "#" and "$" here and "%" below, leaving "12".
        Do While firstChar = vbLf Or firstChar = vbCr Or firstChar = vbTab Or firstChar = vbBack Or firstChar = Chr(160) Or firstChar = "#" Or firstChar = "$" Or firstChar = "&" Or firstChar = "%"
            str_Renamed = Mid(str_Renamed, 2)
            firstChar = Left(str_Renamed, 1)
        Loop

        lastChar = Right(str_Renamed, 1)
        Do While lastChar = vbLf Or lastChar = vbCr Or lastChar = vbTab Or lastChar = vbBack Or lastChar = Chr(160) Or lastChar = "#" Or lastChar = "$" Or lastChar = "&" Or lastChar = "%"
            str_Renamed = Left(str_Renamed, Len(str_Renamed) - 1)
            lastChar = Right(str_Renamed, 1)
        Loop

        TrimAM = str_Renamed

    End Function

    Public Function SaveTextToFile(ByVal strData As String, _
   ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean

        Dim bAns As Boolean = False

        Dim objWriter As System.IO.StreamWriter = Nothing

        Try

            ' Passing False overwrites any existing file instead of appending.
            objWriter = New System.IO.StreamWriter(FullPath, False, System.Text.Encoding.GetEncoding("UTF-8"))

            objWriter.Write(strData)

            objWriter.Close()

            bAns = True

        Catch Ex As Exception

            ' Any failure to open or write leaves bAns False, which is the only result the caller
            ' sees.
            ErrInfo = Ex.Message

        Finally

            If objWriter IsNot Nothing Then objWriter.Dispose()

        End Try

        Return bAns

    End Function

    Public Function integerToByteArraySlower(ByVal theInt As Integer) As Byte()
        Dim theBytes(3) As Byte
        ' Low byte first: &H01020304 gives {&H04, &H03, &H02, &H01}.
        theBytes(0) = theInt And &HFF
        theBytes(1) = (theInt And &HFF00) >> 8
        theBytes(2) = (theInt And &HFF0000) >> 16
        ' The Long mask keeps the top byte non-negative, so the shift yields 0–255 even when
        ' theInt is negative.
        theBytes(3) = (theInt And &HFF000000L) >> 24
        Return theBytes

    End Function
    ''' <summary>Using the Methods that are defined within the  Bitconverter class to convert a integer to a byte array</summary>
    ''' <remarks>Bitconverter is a quick way to convert a byte array to a integer</remarks>
    Public Sub integerToByteArray(ByVal theInt As Integer, ByRef theBytes() As Byte)
        ' Byte order follows BitConverter.IsLittleEndian, unlike integerToByteArraySlower, which
        ' always puts the low byte first.
        theBytes = BitConverter.GetBytes(theInt)
    End Sub
    Public Function byteArrayToString(ByRef theBytes() As Byte) As String
        Return Encoding.UTF8.GetString(theBytes)
    End Function
    Function readRtfToString(ByVal path As String) As String
        Try
            Dim result As String = String.Empty
            Dim rich As New RichTextBox()
            Dim content As String = System.IO.File.ReadAllText(path)
            ' Setting Rtf parses the markup, and Text then gives the plain text without
            ' formatting.
            rich.Rtf = content
            Return rich.Text

        Catch ex As Exception

        End Try
        ' Reached only when reading or parsing threw an exception.
        Return Nothing
    End Function

End Module
