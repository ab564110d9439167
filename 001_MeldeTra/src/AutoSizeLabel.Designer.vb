Imports System.ComponentModel

Partial Public Class AutoSizeLabel
	Inherits Label

    Private icontainer As IContainer = Nothing

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso icontainer IsNot Nothing Then
                icontainer.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        icontainer = New System.ComponentModel.Container
    End Sub

End Class
