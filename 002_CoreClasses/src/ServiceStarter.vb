Imports System.ServiceProcess

Public Class ServiceStarter
    Inherits ServiceBase

    Dim Service As VelreniaServiceInterface
    Public Sub New(ByVal Service As VelreniaServiceInterface, ByVal ServiceName As String)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Service = Service
        Me.ServiceName = ServiceName
    End Sub

#Region " Component Designer generated code "

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        '
        'ServiceStarter
        '
        Me.ServiceName = "WinGramServerService"

    End Sub

#End Region

    Protected Overrides Sub OnStart(ByVal args() As String)
        Service.Start()
    End Sub

    Protected Overrides Sub OnStop()
        Service.Stop()
    End Sub

End Class
