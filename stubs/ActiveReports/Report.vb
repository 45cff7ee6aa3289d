' Stand-in for the DataDynamics ActiveReports report engine (not available here), written from the
' program's calls: the report with its sections, style sheet and page settings, and Run, which
' raises ReportStart, FetchData and the sections' Format events and lays the sections out as the
' pages of its Document. Lengths are in inches.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    Public Enum PageOrientation
        [Default]
        Portrait
        Landscape
    End Enum

    Public Class Margins
        Public Property Left As Single = 1
        Public Property Right As Single = 1
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
    End Class

    Public Class PageSettings
        Private _paperKind As PaperKind = PaperKind.Custom

        Public ReadOnly Property Margins As New Margins()
        Public Property Orientation As PageOrientation = PageOrientation.Default
        Public Property PaperWidth As Single = 8.5F
        Public Property PaperHeight As Single = 11

        ''' <summary>
        ''' Picking a common paper kind sets the paper size to it.
        ''' </summary>
        Public Property PaperKind As PaperKind
            Get
                Return _paperKind
            End Get
            Set(value As PaperKind)
                _paperKind = value
                Select Case value
                    Case PaperKind.A4 : PaperWidth = 8.27F : PaperHeight = 11.69F
                    Case PaperKind.A5 : PaperWidth = 5.83F : PaperHeight = 8.27F
                    Case PaperKind.Letter : PaperWidth = 8.5F : PaperHeight = 11
                    Case PaperKind.Legal : PaperWidth = 8.5F : PaperHeight = 14
                End Select
            End Set
        End Property

        Friend ReadOnly Property PageSize As SizeF
            Get
                If Orientation = PageOrientation.Landscape Then Return New SizeF(Math.Max(PaperWidth, PaperHeight), Math.Min(PaperWidth, PaperHeight))
                Return New SizeF(PaperWidth, PaperHeight)
            End Get
        End Property
    End Class

    Public Class ActiveReport
        Inherits Component
        Implements ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs

            ''' <summary>Set True when there is no further record.</summary>
            Public Property EOF As Boolean
        End Class

        Public Delegate Sub FetchEventHandler(sender As Object, eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event FetchData As FetchEventHandler

        Private _document As New Global.DataDynamics.ActiveReports.Document.Document()
        Private _page As Page
        Private _y As Single
        Private _detailCount As Integer
        Private ReadOnly _spans As New List(Of KeyValuePair(Of CrossSectionControl, Single))

        Public ReadOnly Property Sections As New SectionCollection()
        Public ReadOnly Property StyleSheet As New DDCssLib.StyleSheet()
        Public ReadOnly Property PageSettings As New PageSettings()
        Public Property PrintWidth As Single = 6.5F
        Public Property MasterReport As Boolean

        ''' <summary>
        ''' The pages of the last Run.
        ''' </summary>
        Public ReadOnly Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
        End Property

        ''' <summary>
        ''' Builds the Document: ReportStart, then FetchData once per record until the handler
        ''' sets EOF. The report has no data source of its own, so the first fetch gives a record
        ''' and later ones are at EOF unless the handler says otherwise. Each page starts with the
        ''' page header and ends with the page footer at its bottom; a detail that no longer fits
        ''' above the footer starts a new page. A run without records still gives one page.
        ''' </summary>
        Public Sub Run()
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            _document = New Global.DataDynamics.ActiveReports.Document.Document()
            _page = Nothing
            Dim detail As Detail = Sections.FirstOf(Of Detail)()
            Dim records As Integer = 0
            Do
                Dim args As New FetchEventArgs With {.EOF = records > 0}
                RaiseEvent FetchData(Me, args)
                If args.EOF Then Exit Do
                records += 1
                If _page Is Nothing Then StartPage()
                If detail IsNot Nothing Then
                    detail.OnFormat()
                    If detail.Visible Then
                        If _detailCount > 0 AndAlso _y + detail.Height > FooterTop() Then
                            EndPage()
                            StartPage()
                        End If
                        PlaceSection(detail)
                        _detailCount += 1
                    End If
                End If
            Loop
            If _page Is Nothing Then StartPage()
            EndPage()
        End Sub

        Private Sub StartPage()
            Dim size As SizeF = PageSettings.PageSize
            _page = New Page(size.Width, size.Height)
            _document.Pages.Add(_page)
            _y = PageSettings.Margins.Top
            _detailCount = 0
            Dim header As PageHeader = Sections.FirstOf(Of PageHeader)()
            If header IsNot Nothing Then
                header.OnFormat()
                If header.Visible Then PlaceSection(header)
            End If
        End Sub

        Private Sub EndPage()
            Dim footer As PageFooter = Sections.FirstOf(Of PageFooter)()
            If footer IsNot Nothing Then footer.OnFormat()
            _y = FooterTop()
            Dim spanEnd As Single = _y
            If footer IsNot Nothing AndAlso footer.Visible Then PlaceSection(footer)
            For Each span As KeyValuePair(Of CrossSectionControl, Single) In _spans
                span.Key.PlaceSpan(_page, PageSettings.Margins.Left, span.Value, spanEnd)
            Next
            _spans.Clear()
        End Sub

        ''' <summary>
        ''' Where the page footer starts: the bottom margin less the footer's height.
        ''' </summary>
        Private Function FooterTop() As Single
            Dim footer As PageFooter = Sections.FirstOf(Of PageFooter)()
            Dim footerHeight As Single = If(footer IsNot Nothing AndAlso footer.Visible, footer.Height, 0.0F)
            Return PageSettings.PageSize.Height - PageSettings.Margins.Bottom - footerHeight
        End Function

        Private Sub PlaceSection(section As Section)
            For Each control As ARControl In section.Controls
                If Not control.Visible Then Continue For
                If TypeOf control Is CrossSectionControl Then
                    _spans.Add(New KeyValuePair(Of CrossSectionControl, Single)(DirectCast(control, CrossSectionControl), _y))
                Else
                    control.Place(_page, PageSettings.Margins.Left, _y, StyleSheet)
                End If
            Next
            _y += section.Height
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace ActiveReports

    ''' <summary>
    ''' The engine's root namespace, which the program imports; it names the engine.
    ''' </summary>
    Public NotInheritable Class Engine
        Public Const Name As String = "DataDynamics ActiveReports stand-in"
    End Class

End Namespace
