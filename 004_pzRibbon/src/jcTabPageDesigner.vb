''' <summary>
''' Designer for jcTabPage built on ParentControlDesigner, so a page can hold controls dropped onto
''' it at design time. It offers two verbs that move the page one place left or right inside its
''' jcTabControl by calling that control's MoveTab with -1 or 1. Each move runs inside a designer
''' transaction and between OnComponentChanging and OnComponentChanged on the page, so the reorder
''' is undoable and recorded. The page itself is locked against being dragged or resized.
''' </summary>
Public Class jcTabPageDesigner
    Inherits System.Windows.Forms.Design.ParentControlDesigner

    Private targetTab As jcTabPage

    Public Overrides Sub Initialize(ByVal component As System.ComponentModel.IComponent)
        MyBase.Initialize(component)
        targetTab = component
    End Sub

    Public Overrides ReadOnly Property Verbs() As System.ComponentModel.Design.DesignerVerbCollection
        Get
            Dim verbList As New System.ComponentModel.Design.DesignerVerbCollection()
            verbList.Add(New System.ComponentModel.Design.DesignerVerb(Strings.am(1980099692), New EventHandler(AddressOf OnMoveLeft_Click)))
            verbList.Add(New System.ComponentModel.Design.DesignerVerb(Strings.am(1980099708), New EventHandler(AddressOf OnMoveRight_Click)))

            Return verbList
        End Get
    End Property


    Private Sub OnMoveLeft_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Nothing happens unless the page sits directly in a jcTabControl; the GetType Is test
        ' matches that exact type, not a subclass.
        If targetTab.Parent IsNot Nothing Then
            If targetTab.Parent.GetType Is GetType(jcTabControl) Then
                Dim DHost As System.ComponentModel.Design.IDesignerHost = GetService(GetType(System.ComponentModel.Design.IDesignerHost))
                Dim CCServ As System.ComponentModel.Design.IComponentChangeService = GetService(GetType(System.ComponentModel.Design.IComponentChangeService))

                Dim dt As System.ComponentModel.Design.DesignerTransaction
                dt = DHost.CreateTransaction(Strings.am(1980099692))

                CCServ.OnComponentChanging(targetTab, Nothing)
                ' MoveTab receives -1 here to shift the page one position toward the start.
                CType(targetTab.Parent, jcTabControl).MoveTab(targetTab, -1)
                CCServ.OnComponentChanged(targetTab, Nothing, Nothing, Nothing)

                dt.Commit()
            End If
        End If
    End Sub

    Private Sub OnMoveRight_Click(ByVal sender As Object, ByVal e As EventArgs)
        If targetTab.Parent IsNot Nothing Then
            If targetTab.Parent.GetType Is GetType(jcTabControl) Then
                Dim DHost As System.ComponentModel.Design.IDesignerHost = GetService(GetType(System.ComponentModel.Design.IDesignerHost))
                Dim CCServ As System.ComponentModel.Design.IComponentChangeService = GetService(GetType(System.ComponentModel.Design.IComponentChangeService))

                Dim dt As System.ComponentModel.Design.DesignerTransaction
                dt = DHost.CreateTransaction(Strings.am(1980099692))

                CCServ.OnComponentChanging(targetTab, Nothing)
                ' Same sequence as OnMoveLeft_Click, with an offset of 1 toward the end.
                CType(targetTab.Parent, jcTabControl).MoveTab(targetTab, 1)
                CCServ.OnComponentChanged(targetTab, Nothing, Nothing, Nothing)

                dt.Commit()
            End If
        End If
    End Sub


    Public Overrides ReadOnly Property SelectionRules() As System.Windows.Forms.Design.SelectionRules
        Get
            ' Locked removes the move and resize handles, so the page's position and size are left
            ' to the tab control.
            Return System.Windows.Forms.Design.SelectionRules.Locked
        End Get
    End Property
End Class
