''' <summary>
''' Holds a server address and port, with the common application-data folder path ending in a
''' backslash.
''' </summary>
Public Class ConnectionInfo
    Public ReadOnly appData As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\"
    Public serverAddress As String
    Public port As Integer


    Public Sub New(ServerAddress As String, port As Integer)
        Me.serverAddress = ServerAddress
        Me.port = port
    End Sub
End Class
