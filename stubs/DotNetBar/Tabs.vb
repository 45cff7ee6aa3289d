' Stand-in for DevComponents DotNetBar (not available here), written from the program's calls:
' SuperTabControl is a strip of tab buttons (a ToolStrip on the side TabAlignment names) and the
' panels the tabs are attached to; selecting a tab shows its panel and hides the others.

Namespace DevComponents.DotNetBar

    Public Enum eTabStripAlignment
        Top
        Bottom
        Left
        Right
    End Enum

    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs

        Public Sub New(oldValue As BaseItem, newValue As BaseItem)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub

        Public ReadOnly Property OldValue As BaseItem
        Public ReadOnly Property NewValue As BaseItem
    End Class

    Public Class SuperTabControl
        Inherits Control

        Private ReadOnly _strip As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly _tabs As SubItemsCollection
        Private _selectedTab As SuperTabItem
        Private _tabAlignment As eTabStripAlignment = eTabStripAlignment.Top

        Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

        Public Sub New()
            _tabs = New SubItemsCollection(Me, _strip)
            AddHandler _tabs.ItemInserted, AddressOf OnTabInserted
            Controls.Add(_strip)
        End Sub

        Public ReadOnly Property Tabs As SubItemsCollection
            Get
                Return _tabs
            End Get
        End Property

        Public Property SelectedTab As SuperTabItem
            Get
                Return _selectedTab
            End Get
            Set(value As SuperTabItem)
                If value Is _selectedTab Then Return
                Dim oldTab As SuperTabItem = _selectedTab
                _selectedTab = value
                ShowSelectedPanel()
                RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs(oldTab, value))
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return _tabs.IndexOf(_selectedTab)
            End Get
            Set(value As Integer)
                SelectedTab = CType(_tabs(value), SuperTabItem)
            End Set
        End Property

        Public Property TabAlignment As eTabStripAlignment
            Get
                Return _tabAlignment
            End Get
            Set(value As eTabStripAlignment)
                _tabAlignment = value
                Select Case value
                    Case eTabStripAlignment.Bottom
                        _strip.Dock = DockStyle.Bottom
                    Case eTabStripAlignment.Left
                        _strip.Dock = DockStyle.Left
                    Case eTabStripAlignment.Right
                        _strip.Dock = DockStyle.Right
                    Case Else
                        _strip.Dock = DockStyle.Top
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Shows the selected tab's panel only, and marks its button as the pressed one.
        ''' </summary>
        Friend Sub ShowSelectedPanel()
            For Each item As BaseItem In _tabs
                Dim tab As SuperTabItem = CType(item, SuperTabItem)
                CType(tab.View, ToolStripButton).Checked = tab Is _selectedTab
                If tab.AttachedControl IsNot Nothing Then tab.AttachedControl.Visible = tab Is _selectedTab
            Next
        End Sub

        Private Sub OnTabInserted(item As BaseItem)
            If _selectedTab Is Nothing Then SelectedTab = CType(item, SuperTabItem) Else ShowSelectedPanel()
        End Sub

        ' The strip is kept last in the z-order, so docking gives it its edge first and the panels
        ' (docked Fill) take the rest.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot _strip Then _strip.SendToBack()
        End Sub
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel

        Public Property TabItem As SuperTabItem
    End Class

    Public Class SuperTabItem
        Inherits BaseItem

        Private _attachedControl As Control

        Public Sub New()
            MyBase.New(New ToolStripButton())
        End Sub

        Public Property AttachedControl As Control
            Get
                Return _attachedControl
            End Get
            Set(value As Control)
                _attachedControl = value
                Dim tabs As SuperTabControl = TryCast(ContainerControl, SuperTabControl)
                If tabs IsNot Nothing Then tabs.ShowSelectedPanel()
            End Set
        End Property

        ''' <summary>A click on the tab selects it before the item's Click is raised.</summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            Dim tabs As SuperTabControl = TryCast(ContainerControl, SuperTabControl)
            If tabs IsNot Nothing Then tabs.SelectedTab = Me
            MyBase.OnClick(e)
        End Sub
    End Class

End Namespace
