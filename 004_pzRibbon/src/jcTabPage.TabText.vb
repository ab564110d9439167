''' <summary>
''' Hidden from the toolbox and component tray, so pages come only from the tab control's add
''' verb.
''' </summary>
<System.ComponentModel.Designer(GetType(jcTabPageDesigner))>
<System.ComponentModel.DesignTimeVisible(False)>
<System.ComponentModel.Designer("System.Windows.Forms.Design.ParentControlDesigner,System.Design", GetType(System.ComponentModel.Design.IDesigner))>
<System.ComponentModel.ToolboxItem(False)>
Partial Public Class jcTabPage
    Inherits Control

    '       D E C L A R A T I O N S /////////////////////////////////////
    Private _TabText As String = Strings.am(1980099674)     'text to draw


    '       S U B S ///////////////////////////////////////////
    Public Sub New()
        ' This sets the same value as the field initializer.
        _TabText = Strings.am(1980099674)
        Me.BackColor = Color.Gray
        Me.BackgroundImage = Resources.DefaultBackground
        Me.BackgroundImageLayout = ImageLayout.Tile
    End Sub

    ''' <summary>
    ''' This overload sets only the color and leaves the background image untiled and unset.
    ''' </summary>
    Public Sub New(ByVal TabText As String)
        'asign values
        _TabText = TabText
        Me.BackColor = Color.Gray
    End Sub


    '    textChanged ///////////////
    Public Overrides Property Text() As String
        Get
            ' Backed by _TabText rather than Control.Text. Every assignment raises
            ' TabTextChanged, even when the value is unchanged.
            Return _TabText
        End Get
        Set(ByVal value As String)
            'assign
            _TabText = value

            'raise event
            RaiseEvent TabTextChanged(Me, New EventArgs())
        End Set
    End Property
End Class
