' Stand-in for DevComponents DotNetBar (not available here), written from the program's calls:
' the items that bars, toolbars and tab strips hold. Each item shows itself as a Windows Forms
' ToolStripItem inside its container, and a click on it raises the item's Click.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' An item of a bar, toolbar or tab strip, shown by the ToolStripItem it wraps.
    ''' </summary>
    Public MustInherit Class BaseItem
        Inherits Component

        Private ReadOnly _view As ToolStripItem
        Private _visible As Boolean = True
        Private _enabled As Boolean = True

        Public Event Click As EventHandler

        Protected Sub New(view As ToolStripItem)
            _view = view
            AddHandler _view.Click, Sub(sender, e) OnClick(e)
        End Sub

        Public Property Name As String
            Get
                Return _view.Name
            End Get
            Set(value As String)
                _view.Name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return _view.Text
            End Get
            Set(value As String)
                _view.Text = value
            End Set
        End Property

        ' Kept here because the ToolStripItem reports False while its strip is not shown or enabled.
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                _view.Visible = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                _view.Enabled = value
            End Set
        End Property

        ''' <summary>The control whose item collection holds this item.</summary>
        Friend Property ContainerControl As Control

        Friend ReadOnly Property View As ToolStripItem
            Get
                Return _view
            End Get
        End Property

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _view.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ToolStripButton())
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ToolStripLabel())
        End Sub
    End Class

    ''' <summary>
    ''' The items of a container, kept in the same order as their views on the container's strip.
    ''' </summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Private ReadOnly _owner As Control
        Private ReadOnly _strip As ToolStrip

        Friend Event ItemInserted As Action(Of BaseItem)

        Friend Sub New(owner As Control, strip As ToolStrip)
            _owner = owner
            _strip = strip
        End Sub

        Public Sub AddRange(items As BaseItem())
            For Each item As BaseItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            item.ContainerControl = _owner
            _strip.Items.Insert(index, item.View)
            RaiseEvent ItemInserted(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item As BaseItem = Me(index)
            MyBase.RemoveItem(index)
            _strip.Items.Remove(item.View)
            item.ContainerControl = Nothing
        End Sub

        Protected Overrides Sub ClearItems()
            For Each item As BaseItem In Me
                _strip.Items.Remove(item.View)
                item.ContainerControl = Nothing
            Next
            MyBase.ClearItems()
        End Sub
    End Class

End Namespace
