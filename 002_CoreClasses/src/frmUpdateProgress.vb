''' <summary>
''' The updater's progress window: shows the download's text, a bar and the time left. The
''' updater's download events may come from another thread, so the update runs on the window's.
''' </summary>
Friend Class frmUpdateProgress
    Inherits Form

    Private updater As stxUpdater
    Private lblStatus As New Label With {.Location = New Point(12, 12), .Size = New Size(360, 20)}
    Private pbProgress As New ProgressBar With {.Location = New Point(12, 36), .Size = New Size(360, 22), .Maximum = 100}

    Public Sub New(ByVal updater As stxUpdater)
        Me.updater = updater
        Me.Text = "Update"
        Me.ClientSize = New Size(384, 70)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.AddRange(New Control() {lblStatus, pbProgress})
    End Sub

    Public Sub updateProgressBar(ByVal text As String, ByVal progress As Double)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New stxUpdater.ProgressDelegate(AddressOf updateProgressBar), text, progress)
            Return
        End If
        If progress > 0 And progress < 1 Then text &= " (" & updater.GetTimeRemaining(progress).ToString() & ")"
        lblStatus.Text = text
        pbProgress.Value = CInt(Math.Min(1, Math.Max(0, progress)) * 100)
    End Sub

End Class
