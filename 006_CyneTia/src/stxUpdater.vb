Imports System.Threading

''' <summary>
''' The constructor starts a thread that waits about ten seconds and then checks for an update. If
''' the user accepts, it downloads the package next to the executable, starts it and ends the
''' process. Dispose can cut the wait short and skip the check.
''' </summary>
Friend Class stxUpdater
    Implements IDisposable
    ''' <summary>
    ''' Only Dispose sets stop_, which skips the check after the wait ends.
    ''' </summary>
    Private stop_ As Boolean = False
    Private work As Thread
    ''' <summary>
    ''' Only Dispose sets isThreadEnd, which ends the wait loop early.
    ''' </summary>
    Private isThreadEnd As Boolean = False
    Private disposedValue As Boolean
    Sub New()
        Try
            work = New Thread(AddressOf run)
            work.Start()
        Catch ex As Exception
            JC.[Global].ErrLog(ak(553460974) & ex.Message, ak(553460902))
        End Try
    End Sub
    Private Sub run()
        Try
            Dim stime As Date = Now
            ' Polls once a second, so Dispose ends the wait within about a second instead of after
            ' the full ten.
            While Not (Now.Subtract(stime) >= New TimeSpan(0, 0, 10) Or isThreadEnd)
                Thread.Sleep(1000)
            End While
            If stop_ Then
                Exit Sub
            End If
            Dim info As JC.Update.UpdateInformation
            info = New JC.Update.UpdateInformation
            info = JC.Update.getUpdateInfo(9, ak(553460927))
            If info.version <> -1 Then
                ' Example with local version 9: remote 10 prompts the user, remote 9 never does,
                ' and remote 8 prompts only when forced is True.
                If (info.forced And info.version <> 9) Or info.version > 9 Then '强制更新
                    Dim answer As MsgBoxResult = Module1.MsgBox(ak(553460854), MsgBoxStyle.YesNo, ak(553461234))
                    If answer = MsgBoxResult.Yes Then
                        Dim filename As String = Application.StartupPath & ak(553461120) & IO.Path.GetFileName(info.updateURL)
                        Dim downloaded As Boolean = JC.Update.DownloadFile(info.updateURL, filename)
                        ' If the download fails, nothing more happens and the application keeps
                        ' running; on success End terminates the whole process right after the
                        ' file is started.
                        If downloaded AndAlso IO.File.Exists(filename) Then
                            Diagnostics.Process.Start(filename)
                            End
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            JC.[Global].ErrLog(ak(553461137) & ex.Message, ak(553461061))
        End Try
    End Sub

    ''' <summary>
    ''' Only signals the worker through flags and does not wait for it, so run may still be in the
    ''' network call or the dialog when Dispose returns.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                stop_ = True
                Application.DoEvents()
                If work.IsAlive Then
                    isThreadEnd = True
                End If
            End If

        End If
        Me.disposedValue = True

    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
