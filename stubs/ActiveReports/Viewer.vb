' Stand-in for the DataDynamics ActiveReports report engine (not available here), written from the
' program's calls: the viewer control, a toolbar above a scrollable view that draws the pages of
' a Document one under another with Page.Draw.
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports.Viewer

    Public Class Toolbar
        Public ReadOnly Property ToolStrip As New ToolStrip()
    End Class

    ''' <summary>
    ''' The page view; Zoom 1 shows a page at 96 pixels per inch.
    ''' </summary>
    Public Class ReportViewer
        Inherits ScrollableControl

        Private Const Gap As Integer = 16
        Private _zoom As Single = 1
        Private _document As Global.DataDynamics.ActiveReports.Document.Document

        Public Sub New()
            AutoScroll = True
            BackColor = SystemColors.AppWorkspace
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Zoom As Single
            Get
                Return _zoom
            End Get
            Set(value As Single)
                _zoom = value
                Invalidate()
            End Set
        End Property

        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(value As Global.DataDynamics.ActiveReports.Document.Document)
                _document = value
                AutoScrollPosition = Point.Empty
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim total As New Size(0, Gap)
            If _document IsNot Nothing Then
                Dim pixels As Single = Page.Dpi * _zoom
                For Each page As Page In _document.Pages
                    Dim bounds As New Rectangle(Gap + AutoScrollPosition.X, total.Height + AutoScrollPosition.Y, CInt(page.WidthInches * pixels), CInt(page.HeightInches * pixels))
                    If bounds.IntersectsWith(e.ClipRectangle) Then page.Draw(e.Graphics, bounds)
                    total = New Size(Math.Max(total.Width, bounds.Width + 2 * Gap), total.Height + bounds.Height + Gap)
                Next
            End If
            ' The pages may change after they are shown, so the scroll range follows each paint.
            If AutoScrollMinSize <> total Then AutoScrollMinSize = total
        End Sub
    End Class

    Public Class Viewer
        Inherits UserControl

        Private _report As ActiveReport

        Public Sub New()
            Dim zoomOut As New ToolStripButton("Zoom Out")
            Dim zoomIn As New ToolStripButton("Zoom In")
            AddHandler zoomOut.Click, Sub() ReportViewer.Zoom = Math.Max(ReportViewer.Zoom / 1.25F, 0.1F)
            AddHandler zoomIn.Click, Sub() ReportViewer.Zoom = Math.Min(ReportViewer.Zoom * 1.25F, 8)
            Toolbar.ToolStrip.Items.AddRange(New ToolStripItem() {zoomOut, zoomIn})
            ReportViewer.Dock = DockStyle.Fill
            Toolbar.ToolStrip.Dock = DockStyle.Top
            Controls.Add(ReportViewer)
            Controls.Add(Toolbar.ToolStrip)
            ReportViewer.Document = New Global.DataDynamics.ActiveReports.Document.Document()
        End Sub

        Public ReadOnly Property Toolbar As New Toolbar()
        Public ReadOnly Property ReportViewer As New ReportViewer()
        ''' <summary>The document outline; the viewer keeps it but does not show it.</summary>
        Public ReadOnly Property DocumentMap As New TreeView()
        Public Property ActiveViewIndex As Integer

        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return ReportViewer.Document
            End Get
            Set(value As Global.DataDynamics.ActiveReports.Document.Document)
                ReportViewer.Document = value
            End Set
        End Property

        ''' <summary>
        ''' Setting a report runs it and shows its document.
        ''' </summary>
        Public Property Report As ActiveReport
            Get
                Return _report
            End Get
            Set(value As ActiveReport)
                _report = value
                If value Is Nothing Then Return
                value.Run()
                Document = value.Document
            End Set
        End Property
    End Class

End Namespace
