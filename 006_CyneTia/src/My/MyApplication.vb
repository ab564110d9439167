' Handles application-level events. Startup records the start time, makes sure a Logs folder
' exists beside the executable and opens the log file. It then registers two hosts, each on ports
' 80 and 63016. Unhandled exceptions are logged and the user chooses whether the application keeps
' running.
Imports CyneTia.JC

Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                [Global].AppStart = Now
                If Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Logs") Then
                    MkDir(My.Application.Info.DirectoryPath & "\Logs")
                End If
                ' FileMode.Create truncates the previous run's log, and FileShare.ReadWrite lets
                ' other processes open the file while it is being written.
                [Global].applog = New IO.FileStream(My.Application.Info.DirectoryPath & "\Logs\CyneTia.log", IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.ReadWrite)
                [Global].LogAvailable = True
                [Global].ErrLog("Application started", "Startup")
                ' A separate Try, so a failure while filling the server list is logged without
                ' turning off logging.
                Try
                    [Global].serverList.Add(New CyneTia.JC.Online.ConnectionInfo("server1.example", 80))
                    [Global].serverList.Add(New CyneTia.JC.Online.ConnectionInfo("server1.example", 63016))
                    [Global].serverList.Add(New CyneTia.JC.Online.ConnectionInfo("server2.example", 80))
                    [Global].serverList.Add(New CyneTia.JC.Online.ConnectionInfo("server2.example", 63016))
                Catch ex As Exception
                    [Global].ErrLog("Error while adding servers: " & ex.Message, "Startup")
                End Try
            Catch ex As Exception
                ' Any failure while preparing the log folder or file marks logging as unavailable.
                [Global].LogAvailable = False
            End Try
            [Global].ErrLog("Startup finished", "Startup")
        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            [Global].ErrLog("Unhandled exception: " & e.Exception.Message, "Error")
            Module1.MsgBox("An unexpected error occurred: " & e.Exception.Message, MsgBoxStyle.OkOnly, String.Empty)
            ' Choosing OK keeps the application running, and Cancel lets it close.
            If Module1.MsgBox("Press OK to continue or Cancel to close the application.", MsgBoxStyle.OkCancel, String.Empty) = MsgBoxResult.Ok Then
                e.ExitApplication = False
            Else
                e.ExitApplication = True
            End If
        End Sub

    End Class
End Namespace
