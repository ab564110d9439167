Imports System.Drawing.Printing
Public Class CustomPaperSize
    Dim PD As PrintDocument

    Private Sub del(sender As Object, e As EventArgs)

        ' Shows a modal print dialog for the PD document and ignores the dialog result.
        Dim PSD As New PrintDialog
        PSD.Document = PD
        PSD.ShowDialog()
    End Sub
    ''' <summary>
    ''' Only forwards to ZENROTORCustomPrintForm; nothing else happens here.
    ''' </summary>
    Public Shared Sub Add()
        ZENROTORCustomPrintForm.AddZenrotor104MmPaperSizeToDefaultPrinter()

    End Sub
End Class
