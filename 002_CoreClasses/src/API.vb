''' <summary>Window helpers for the program's dialogs.</summary>
Public NotInheritable Class API

    ''' <summary>
    ''' Lets a dialog follow the main window: maximized when the main window is, otherwise no larger
    ''' than the working area of the main window's screen and centred over the main window.
    ''' </summary>
    Public Shared Sub adjustWindowSize(ByVal theForm As Form, ByVal mainForm As Form)
        If mainForm.WindowState = FormWindowState.Maximized Then
            theForm.WindowState = FormWindowState.Maximized
        Else
            Dim area As Rectangle = Screen.FromControl(mainForm).WorkingArea
            theForm.Size = New Size(Math.Min(theForm.Width, area.Width), Math.Min(theForm.Height, area.Height))
            theForm.StartPosition = FormStartPosition.Manual
            theForm.Location = New Point(Math.Max(area.Left, mainForm.Left + (mainForm.Width - theForm.Width) \ 2), Math.Max(area.Top, mainForm.Top + (mainForm.Height - theForm.Height) \ 2))
        End If
    End Sub

End Class
