Namespace JC
Public Class SettingsFormsList
    Inherits List(Of Form)
    Default Public ReadOnly Property isOpen(ByVal i As Integer) As Boolean
        Get
            Return isformloaded(Me.Item(i).Name)
        End Get
    End Property
    Public Sub reloadSettings(ByVal i As Integer)
        If isformloaded(Me.Item(i).Name) = True Then
        Else
            Me.RemoveAt(i)
        End If
    End Sub
    Public Sub reloadSettings()
        'Checks to see if each form is open, if not, removes it from the list
        Dim i As Integer
        For i = Me.Count - 1 To 0 Step -1
            reloadSettings(i)
        Next
    End Sub
End Class
End Namespace
