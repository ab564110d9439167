''' <summary>
''' Supplies design-time behaviour for jcTabControl: a verb that adds a new jcTabPage, cleanup of
''' its pages when the control is deleted, and click pass-through for its tab buttons. Initialize
''' stores the control and subscribes to the change service's ComponentRemoving event, and Dispose
''' unsubscribes, so the two must stay paired. Adding and removing pages both go through the
''' designer host and are bracketed by OnComponentChanging and OnComponentChanged on the tab
''' control, so the designer records each change to its Controls collection.
''' </summary>
Public Class jcTabControlDesigner
    Inherits System.Windows.Forms.Design.ControlDesigner

    ''' <summary>
    ''' Set in Initialize from the component being designed; every handler below acts on it.
    ''' </summary>
    Private targetControl As jcTabControl

    Public Overrides Sub Initialize(component As System.ComponentModel.IComponent)
        MyBase.Initialize(component)
        targetControl = component

        Dim CCServ As System.ComponentModel.Design.IComponentChangeService = GetService(GetType(System.ComponentModel.Design.IComponentChangeService))
        AddHandler CCServ.ComponentRemoving, AddressOf CCServ_ComponentRemoving
    End Sub

    Private Sub CCServ_ComponentRemoving(sender As Object, e As System.ComponentModel.Design.ComponentEventArgs)
        Dim CCServ As System.ComponentModel.Design.IComponentChangeService = GetService(GetType(System.ComponentModel.Design.IComponentChangeService))
        Dim DHost As System.ComponentModel.Design.IDesignerHost = GetService(GetType(System.ComponentModel.Design.IDesignerHost))

        ' The event fires for any component removed from the design surface, so only removing this
        ' tab control triggers page cleanup.
        If e.Component Is targetControl Then
            ' Runs from the last index down because each Remove shifts later pages left; with
            ' three pages N takes 2, 1, 0 and every page is visited.
            For N As Integer = targetControl.Controls.Count - 1 To 0 Step -1
                Dim tmpTab As jcTabPage = targetControl.Controls(N)
                CCServ.OnComponentChanging(targetControl, Nothing)
                targetControl.Controls.Remove(tmpTab)
                ' Destroying the page through the host also takes it out of the designer
                ' container, so it does not stay behind in the form.
                DHost.DestroyComponent(tmpTab)
                CCServ.OnComponentChanged(targetControl, Nothing, Nothing, Nothing)
            Next
        End If
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        Dim CCServ As System.ComponentModel.Design.IComponentChangeService = GetService(GetType(System.ComponentModel.Design.IComponentChangeService))
        ' Unhooks the handler added in Initialize so the service stops calling into this disposed
        ' designer.
        RemoveHandler CCServ.ComponentRemoving, AddressOf CCServ_ComponentRemoving

        MyBase.Dispose(disposing)
    End Sub

    Public Overrides ReadOnly Property Verbs() As System.ComponentModel.Design.DesignerVerbCollection
        Get
            Dim verbList As New System.ComponentModel.Design.DesignerVerbCollection()
            verbList.Add(New System.ComponentModel.Design.DesignerVerb(Strings.am(1980099753), New EventHandler(AddressOf OnAddTab_Click)))
            Return verbList
        End Get
    End Property

    Private Sub OnAddTab_Click(sender As Object, e As EventArgs)
        Dim DHost As System.ComponentModel.Design.IDesignerHost = GetService(GetType(System.ComponentModel.Design.IDesignerHost))
        Dim CCServ As System.ComponentModel.Design.IComponentChangeService = GetService(GetType(System.ComponentModel.Design.IComponentChangeService))

        Dim dt As System.ComponentModel.Design.DesignerTransaction
        ' One transaction around creation and insertion lets the designer undo the new tab as a
        ' single step.
        dt = DHost.CreateTransaction(Strings.am(1980099768))

        ' CreateComponent sites the page in the designer host so it can be serialized and
        ' selected.
        Dim targetTab As jcTabPage = DHost.CreateComponent(GetType(jcTabPage))
        CCServ.OnComponentChanging(targetControl, Nothing)
        targetTab.Name = Strings.am(1980099658)
        targetControl.Controls.Add(targetTab)
        CCServ.OnComponentChanged(targetControl, Nothing, Nothing, Nothing)

        dt.Commit()
    End Sub

    ''' <summary>
    ''' Returning True hands the mouse to the control at design time, so clicks on a PictureBox in
    ''' the button panel reach the control instead of selecting it.
    ''' </summary>
    Protected Overrides Function GetHitTest(point As System.Drawing.Point) As Boolean
        If Me.Control IsNot Nothing Then
            ' The point arrives in screen coordinates and is converted to the button panel's
            ' client space before the child lookup.
            Dim pt As Point = CType(Me.Control, jcTabControl).buttonPanel.PointToClient(point)
            Dim C As Control = CType(Me.Control, jcTabControl).buttonPanel.GetChildAtPoint(pt)
            If C IsNot Nothing Then
                If TypeOf C Is PictureBox Then
                    Return True
                Else
                    Return MyBase.GetHitTest(point)
                End If
            Else
                Return MyBase.GetHitTest(point)
            End If
        End If

        Return MyBase.GetHitTest(point)
    End Function
End Class
