' Stand-in for DevComponents DotNetBar (not available here), written from the program's calls:
' the style manager, the bar that holds the status labels, the Metro toolbar that holds the
' buttons, and LabelX. Bar and MetroToolbar are ToolStrips that show their items' views.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Enum eDotNetBarStyle
        StyleManagerControlled
    End Enum

    ''' <summary>
    ''' Holds the application's look; the Windows Forms look is used here.
    ''' </summary>
    Public Class StyleManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class Bar
        Inherits ToolStrip

        Private ReadOnly _items As SubItemsCollection

        Public Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            _items = New SubItemsCollection(Me, Me)
        End Sub

        Public Shadows ReadOnly Property Items As SubItemsCollection
            Get
                Return _items
            End Get
        End Property
    End Class

    Public Class LabelX
        Inherits Label
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Metro

    Public Class MetroToolbar
        Inherits DevComponents.DotNetBar.Bar
    End Class

End Namespace
