' Declares class Form1 holding a single private Boolean field.
Imports System
Imports System.ServiceProcess
Imports System.Configuration.Install
Imports Microsoft.VisualBasic
Imports Microsoft.Win32

Public Class Form1
    Private flag As Boolean

End Class
