Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Design

<Designer(GetType(jcTabControlDesigner)), DefaultEvent("SelectedTabChanged")> _
    Partial Public Class jcTabControl
    Inherits Control

#Region "Properties"

    ''' <summary>
    ''' Holds tab page names and is written to designer code. The reordering by name happens once,
    ''' when the handle is created.
    ''' </summary>
    <DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property tabOrder As String()

        Get
            Return _tabOrder
        End Get
        Set(ByVal value As String())

            _tabOrder = value

            Call orderTabs()

        End Set
    End Property

    Private _tabOrder As String()
    ''' <summary>
    ''' Display order of the tab buttons; each PictureBox's Tag is the jcTabPage it selects.
    ''' </summary>
    Private buttonList As List(Of PictureBox) = New List(Of PictureBox)
    Private lastMouseOverBlock As String
    Private _selectedTab As jcTabPage
    Private tabButtonHeight As Integer = 25

    'The panel that stores and controls the tab buttons
    Public buttonPanel As New Panel
    Private designOptions As Label = New Label

    'an event to listen out for when the selected tab changes
    Event SelectedTabChanged(ByVal Tab As jcTabPage, ByVal TabIndex As Integer)

#End Region

#Region "Indexing and returning tabs"

    'return tabs
    Public ReadOnly Property TabPages As List(Of jcTabPage)
        Get
            Return _tabpages
        End Get
    End Property

    Private _tabpages As List(Of jcTabPage) = New List(Of jcTabPage)

    'We want to be able to re-order the tabs here
    Public Sub MoveTab(ByVal tab As jcTabPage, ByVal index As Integer)

        'find the index of the tab
        Dim position As Integer = 0

        For i = 0 To buttonList.Count - 1

            If buttonList(i).Tag Is tab Then

                If index > 0 Then

                    If i < buttonList.Count - 1 Then

                        'swap with the next index
                        Dim SwapImg As PictureBox = buttonList(i + 1)
                        buttonList(i + 1) = buttonList(i)
                        buttonList(i) = SwapImg

                    Else

                        'swap with the first index

                        Dim SwapImg As PictureBox = buttonList(0)
                        buttonList(0) = buttonList(i)
                        buttonList(i) = SwapImg

                    End If

                Else

                    If i > 0 Then

                        'swap with the previous index
                        Dim SwapImg As PictureBox = buttonList(i - 1)
                        buttonList(i - 1) = buttonList(i)
                        buttonList(i) = SwapImg

                    Else

                        'swap with the last index

                        Dim SwapImg As PictureBox = buttonList(buttonList.Count - 1)
                        buttonList(buttonList.Count - 1) = buttonList(i)
                        buttonList(i) = SwapImg

                    End If

                End If

                'redraw the page menu in the new order
                Call orderTabs()

                ' Must stop here: after a swap with i+1, continuing the loop would find and move
                ' the same tab again.
                Exit Sub

            End If

        Next


    End Sub

#End Region

#Region "Selecting controls and setting tab order"

    <Browsable(False)> _
    Public Property SelectedTab As jcTabPage

        Get

            Return _selectedTab

        End Get

        Set(value As jcTabPage)

            _selectedTab = value

            If _selectedTab IsNot Nothing Then

                tabSelected(_selectedTab)

            End If

        End Set

    End Property

    'make sure a valid tab is selected and show the design hint when there are no tabs
    Friend Sub RefreshTabs()

        ' Falls back to the first page when nothing is selected or the selected page is no longer
        ' in TabPages.
        If _selectedTab Is Nothing Or Not TabPages.Contains(SelectedTab) Then

            If TabPages.Count > 0 Then

                SelectedTab = TabPages(0)

            Else

                SelectedTab = Nothing

            End If

        End If

        If TabPages.Count > 0 Then

            designOptions.Visible = False

        Else

            designOptions.Visible = True

        End If

        ' Runs even after SelectedTab was just set, so SelectedTabChanged can fire twice. With no
        ' pages it fires with Nothing and index -1.
        tabSelected(_selectedTab)

    End Sub

    'change the positions of our tabs and re-index
    Private Sub orderTabs()

        ' Buttons are laid out from x 10 with 5-pixel gaps; widths 60 and 80 put them at 10 and
        ' 75.
        Dim xCol As Integer = 10

        For i As Integer = 0 To buttonList.Count - 1

            buttonList(i).Width = buttonList(i).Image.Width
            buttonList(i).Top = 2
            buttonList(i).Left = xCol
            xCol += buttonList(i).Width + 5

            ' Every page fills the area below the button panel; a 400 by 118 control with a
            ' 25-pixel panel gives 400 by 93 pages at y 25.
            buttonList(i).Tag.Location = New Point(0, buttonPanel.Height)
            buttonList(i).Tag.Size = New Size(Me.Width, Me.Height - buttonPanel.Height)

        Next

    End Sub

    Private Sub tabSelected(ByVal tab As jcTabPage)


        If tab IsNot Nothing Then

            'Set the selected page and bring it to the front
            tab.BringToFront()
            tab.Focus()
            _selectedTab = tab

            'Update the menu so we can identify the selected page
            For Each tabButton In buttonList

                If tabButton.Tag Is tab Then

                    tabButton.Image = changeTabImage(tabButton.Height, tabButton, True)

                Else

                    tabButton.Image = changeTabImage(tabButton.Height, tabButton, False)

                End If

            Next

        End If

        Call orderTabs()

        RaiseEvent SelectedTabChanged(tab, TabPages.IndexOf(tab))

    End Sub

#End Region

#Region "Events"

    Private Sub tabSelected(sender As Object, e As EventArgs)

        ' sender is the clicked PictureBox, and its Tag holds the page.
        Me.SelectedTab = CType(sender.Tag, jcTabPage)

        ' In the designer, the page is also selected so the property grid shows it.
        If Me.DesignMode Then
            Dim selectionService As ISelectionService = CType(Me.GetService(GetType(ISelectionService)), ISelectionService)
            Dim al As ArrayList = New ArrayList

            al.Add(sender.Tag)
            selectionService.SetSelectedComponents(al)

        End If

    End Sub

#End Region

#Region "Adding tabpages"

    Private Sub controlAddedEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded

        ' Exact type match: a class derived from jcTabPage is not treated as a page.
        If e.Control.GetType Is GetType(jcTabPage) Then

            Dim newPage As jcTabPage = CType(e.Control, jcTabPage)

            _tabpages.Add(newPage)
            newPage.Font = Me.Font
            newPage.ForeColor = Me.ForeColor
            newPage.Location = New Point(0, buttonPanel.Bottom)
            newPage.Size = New Size(Me.Width, Me.Height - buttonPanel.Height)
            newPage.Dock = DockStyle.None
            Me.Controls.Add(newPage)

            'set up a new image button if the user adds them in a user control dynamically.

            Dim newTab As New PictureBox

            newTab.Height = 23
            newTab.BackColor = Color.Transparent
            newTab.Tag = newPage

            newTab.Image = changeTabImage(newTab.Height, newTab, False)
            buttonList.Add(newTab)
            AddHandler newTab.Click, AddressOf tabSelected
            buttonPanel.Controls.Add(newTab)
            ' Selects this page if no page was selected yet.
            Call RefreshTabs()

            'events that update the tab when the user alters the properties of a tab page
            AddHandler newPage.FontChanged, AddressOf tabFontEvents
            AddHandler newPage.TabTextChanged, AddressOf UpdateTabEvent

        End If


    End Sub

    'auto index the tabs
    Private Sub jcTabControl_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs)

        'loop through the taborder property array (if present) and reset the order in which they are drawn by interrogating the tabs
        'in order of the tab order array

        RemoveHandler HandleCreated, AddressOf jcTabControl_HandleCreated

        'our list for tab pages in order
        Dim orderedButtons As List(Of PictureBox) = New List(Of PictureBox)

        If tabOrder IsNot Nothing Then

            For i = 0 To tabOrder.GetUpperBound(0)

                For Each tabButton In buttonList

                    ' Matched by Name; buttons whose page name is not in tabOrder are left out of
                    ' the new list, and each name takes the first matching button.
                    If tabButton.Tag.Name = tabOrder(i) Then

                        'store the tab pages in the correct order
                        orderedButtons.Add(tabButton)
                        Exit For

                    End If

                Next

            Next

            buttonList = orderedButtons

        End If

        'Changes the image of the tabs after ordering them so that they reflect their order
        If buttonList.Count > 0 Then

            ' Selecting the first page also redraws and positions all buttons.
            tabSelected(CType(buttonList(0).Tag, jcTabPage))

        End If

    End Sub

#End Region

#Region "User create and update events"

    Private Sub tabFontEvents(ByVal sender As Object, ByVal e As EventArgs)

        Call UpdateTabs()

    End Sub

    'redraw the tab button of the page whose text changed
    Private Sub UpdateTabEvent(ByVal sender As Object, ByVal e As EventArgs)

        For Each tabButton In buttonList

            If tabButton.Tag Is sender Then

                tabButton.Image = changeTabImage(tabButton.Height, tabButton, SelectedTab Is tabButton.Tag)

            End If

        Next

        Call orderTabs()

    End Sub

    ' method that applies our tab images when appropriate
    Private Sub UpdateTabs()

        For Each tabButton In buttonList

            tabButton.Image = changeTabImage(tabButton.Height, tabButton, SelectedTab Is tabButton.Tag)

        Next

        Call orderTabs()

    End Sub

#End Region

#Region "Design time aids"

    'orient in design time, if present
    Private Sub jcTabControl_ParentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ParentChanged

        ' The hint label is added only once, and only when hosted in a designer.
        If IsDesignerHosted() = True And Not Me.Controls.Contains(designOptions) Then

            With designOptions

                .AutoSize = True
                .Text = "right click and use the smart tag to add a control"
                ' e.g. a 400-pixel control and a 100-pixel label give Left 94.
                .Left = ((Me.Width - 112) / 2) - (.Width / 2)
                .Top = (Me.Height / 2) - (.Height / 2)
                .ForeColor = Me.ForeColor
                Me.Controls.Add(designOptions)
                Me.SendToBack()

            End With

        End If

    End Sub

    ''' <summary>
    ''' True if this control or any parent is sited in design mode. It stops with False at the first
    ''' control without a Site.
    ''' </summary>
    Public ReadOnly Property IsDesignerHosted As Boolean

        Get

            Dim ctrl As Control = Me

            While ctrl IsNot Nothing

                If ctrl.Site Is Nothing Then

                    Return False

                End If

                If ctrl.Site.DesignMode Then

                    Return True

                End If

                ctrl = ctrl.Parent

            End While

            Return False

        End Get

    End Property

#End Region

#Region "Setup "

    Public Sub New()

        InitializeComponent()

        buttonPanel.Width = Me.Width
        buttonPanel.Height = tabButtonHeight
        buttonPanel.Location = New Point(0, 0)
        buttonPanel.BackColor = Color.FromArgb(191, 219, 255)
        buttonPanel.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.Add(buttonPanel)

        Call RefreshTabs()

        ' Pages and tabOrder are assigned after the constructor runs, so ordering waits for
        ' HandleCreated.
        AddHandler HandleCreated, AddressOf jcTabControl_HandleCreated

    End Sub

    Private Sub InitializeComponent()

        SuspendLayout()

        Me.Size = New Size(400, 118)

        ResumeLayout(False)

        Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Dock = DockStyle.Top
        Me.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold, GraphicsUnit.Point)
        Me.ForeColor = Color.FromArgb(62, 104, 184)

    End Sub

#End Region

    'we want to handle control removals, so, in the event that a tab is removed, re-order the tab orders and the tab selection
    Protected Overrides Sub OnControlRemoved(e As System.Windows.Forms.ControlEventArgs)

        MyBase.OnControlRemoved(e)

        If e.Control.GetType Is GetType(jcTabPage) Then

            _tabpages.Remove(CType(e.Control, jcTabPage))
            RemoveHandler CType(e.Control, jcTabPage).FontChanged, AddressOf tabFontEvents
            RemoveHandler CType(e.Control, jcTabPage).TabTextChanged, AddressOf UpdateTabEvent

            'remove the tab button also
            For i = 0 To buttonList.Count - 1

                If buttonList(i).Tag Is e.Control Then

                    Dim oldTab As PictureBox = buttonList(i)
                    RemoveHandler oldTab.Click, AddressOf tabSelected
                    buttonPanel.Controls.Remove(oldTab)
                    buttonList.RemoveAt(i)
                    oldTab.Dispose()
                    ' Exit For is required: RemoveAt shrinks the list while the loop bound stays
                    ' fixed.
                    Exit For

                End If

            Next

            Call RefreshTabs()
            Call orderTabs()

        End If

    End Sub

    Private Sub jcTabControl_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        buttonPanel.Location = New Point(0, 0)
        buttonPanel.Height = tabButtonHeight
        buttonPanel.Width = Me.Width

        Call orderTabs()

    End Sub

End Class
