' Stand-in for the DataDynamics ActiveReports report engine (not available here), written from the
' program's calls: the page header, detail and page footer sections of a report, each holding its
' controls and raising Format just before the report lays it out.
Imports System.Collections.ObjectModel

Namespace DataDynamics.ActiveReports

    Public Class ControlCollection
        Inherits Collection(Of ARControl)

        Public Sub AddRange(controls As ARControl())
            For Each control As ARControl In controls
                Add(control)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As ARControl
            Get
                For Each control As ARControl In Me
                    If String.Equals(control.Name, name, StringComparison.OrdinalIgnoreCase) Then Return control
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public MustInherit Class Section
        Public Event Format As EventHandler

        Public Property Name As String
        ''' <summary>Height in inches.</summary>
        Public Property Height As Single
        Public Property Visible As Boolean = True
        ''' <summary>
        ''' Layout in this stub advances only by Height, so CanGrow, CanShrink and KeepTogether
        ''' change nothing, unlike ActiveReports, where they let a section grow or shrink to fit its
        ''' controls and keep it on one page.
        ''' </summary>
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property KeepTogether As Boolean
        Public ReadOnly Property Controls As New ControlCollection()

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section

        Public Property ColumnSpacing As Single
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class SectionCollection
        Inherits Collection(Of Section)

        Default Public Overloads ReadOnly Property Item(name As String) As Section
            Get
                For Each section As Section In Me
                    If String.Equals(section.Name, name, StringComparison.OrdinalIgnoreCase) Then Return section
                Next
                Return Nothing
            End Get
        End Property

        Friend Function FirstOf(Of T As Section)() As T
            For Each section As Section In Me
                If TypeOf section Is T Then Return DirectCast(section, T)
            Next
            Return Nothing
        End Function
    End Class

End Namespace
