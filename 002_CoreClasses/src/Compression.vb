' Compresses a byte array into GZip format and decompresses it back. The two shared functions are
' inverses and keep no state between calls.
Imports System.IO
Imports System.IO.Compression


Public Class Compression
    
    Public Shared Function compress(ByVal data() As Byte) As Byte()
        Dim outputStream As System.IO.MemoryStream = New System.IO.MemoryStream(0)
        Dim compressor As GZipStream = New GZipStream(outputStream, CompressionMode.Compress)
        compressor.Write(data, 0, data.Length)
        ' Closing flushes the final GZip block and footer into the memory stream, and ToArray
        ' still works once that stream is closed.
        compressor.Close()
        Return outputStream.ToArray
    End Function

    Public Shared Function decompress(ByVal data() As Byte) As Byte()
        Dim inputStream As New MemoryStream(data)
        Dim outputStream As New MemoryStream

        Dim sizeRead As Integer = 0
        Dim buffer As Byte() = New Byte(4026) {}
        sizeRead = 0

        Dim decompressionStream As New GZipStream(inputStream, CompressionMode.Decompress)

        sizeRead = decompressionStream.Read(buffer, 0, buffer.Length)

        ' Read returns 0 only at the end of the data, so output grows in chunks of up to 4027
        ' bytes.
        While sizeRead <> 0
            outputStream.Write(buffer, 0, sizeRead)
            sizeRead = decompressionStream.Read(buffer, 0, buffer.Length)
        End While

        decompressionStream.Close()
        Return outputStream.ToArray()
    End Function
End Class
