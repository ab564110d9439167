' A page control whose TypeConverter makes the designer recreate it through its parameterless
' constructor. Location, Size and Dock are shadowed only to hide them from the property grid and
' from designer serialization, because jcTabControl positions and sizes its pages itself.
Imports System.ComponentModel

<TypeConverter(GetType(TabPageConverter))> _
    Partial Public Class jcTabPage
    Inherits Control

    ''' <summary>
    ''' jcTabControl handles this event to redraw the tab button belonging to this page.
    ''' </summary>
    Public Event TabTextChanged(ByVal Sender As Object, ByVal e As EventArgs)

    <Browsable(False)> _
    <DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Location As Point

        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As Point)
            MyBase.Location = value
        End Set

    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Size As Size

        Get
            Return MyBase.Size
        End Get
        Set(ByVal value As Size)
            MyBase.Size = value
        End Set

    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public Shadows Property Dock As DockStyle

        Get
            Return MyBase.Dock
        End Get
        Set(ByVal value As DockStyle)
            MyBase.Dock = value
        End Set

    End Property

End Class
