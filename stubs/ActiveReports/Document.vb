' Stand-in for the DataDynamics ActiveReports report engine (not available here), written from the
' program's calls: the document a report run produces, its pages, and Page.Draw, which draws a
' page's texts, lines, shapes and pictures with System.Drawing. A page keeps what its controls
' showed when they were laid out, in inches from the page's top left corner.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace DataDynamics.ActiveReports.Document

    Public Enum Units
        Inches
        Pixels
    End Enum

    Public Class Document
        Public Property Name As String = ""
        Public ReadOnly Property Pages As New PagesCollection()
    End Class

    Public Class PagesCollection
        Inherits Collection(Of Page)
    End Class

    Public Class Page
        ''' <summary>Pixels per inch when Units is Pixels.</summary>
        Friend Const Dpi As Single = 96

        Friend ReadOnly WidthInches As Single
        Friend ReadOnly HeightInches As Single
        Friend ReadOnly Items As New List(Of PageItem)

        Friend Sub New(widthInches As Single, heightInches As Single)
            Me.WidthInches = widthInches
            Me.HeightInches = heightInches
        End Sub

        ''' <summary>The unit Width and Height are given in.</summary>
        Public Property Units As Units = Units.Inches

        ''' <summary>
        ''' Width and Height are whole numbers of Units (callers size bitmaps and rectangles with
        ''' them), rounded to the nearest.
        ''' </summary>
        Public ReadOnly Property Width As Integer
            Get
                Return CInt(Math.Round(If(Units = Units.Pixels, WidthInches * Dpi, WidthInches)))
            End Get
        End Property

        Public ReadOnly Property Height As Integer
            Get
                Return CInt(Math.Round(If(Units = Units.Pixels, HeightInches * Dpi, HeightInches)))
            End Get
        End Property

        ''' <summary>
        ''' Draws the page on white, stretched to fill bounds (in the graphics' units).
        ''' </summary>
        Public Sub Draw(g As Graphics, bounds As RectangleF)
            Dim sx As Single = bounds.Width / WidthInches
            Dim sy As Single = bounds.Height / HeightInches
            Dim toBounds = Function(r As RectangleF) New RectangleF(bounds.X + r.X * sx, bounds.Y + r.Y * sy, r.Width * sx, r.Height * sy)
            g.FillRectangle(Brushes.White, bounds)
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each item As PageItem In Items
                If TypeOf item Is PageText Then
                    Dim text As PageText = DirectCast(item, PageText)
                    If String.IsNullOrEmpty(text.Text) Then Continue For
                    Using font As New Font(text.Style.FontFamily, Math.Max(text.Style.FontSize / 72.0F * sy, 0.1F), text.FontStyle, GraphicsUnit.World),
                          brush As New SolidBrush(text.Style.Color),
                          format As New StringFormat()
                        format.Alignment = text.Style.Align
                        If Not text.MultiLine Then format.FormatFlags = StringFormatFlags.NoWrap
                        g.DrawString(text.Text, font, brush, toBounds(text.Bounds), format)
                    End Using
                ElseIf TypeOf item Is PageLine Then
                    Dim line As PageLine = DirectCast(item, PageLine)
                    If line.Style = LineStyle.Transparent Then Continue For
                    Using pen As Pen = MakePen(line.Color, line.Weight, line.Style, sx)
                        g.DrawLine(pen, bounds.X + line.X1 * sx, bounds.Y + line.Y1 * sy, bounds.X + line.X2 * sx, bounds.Y + line.Y2 * sy)
                    End Using
                ElseIf TypeOf item Is PageShape Then
                    Dim shape As PageShape = DirectCast(item, PageShape)
                    If shape.Style = LineStyle.Transparent Then Continue For
                    Dim r As RectangleF = toBounds(shape.Bounds)
                    Using pen As Pen = MakePen(shape.Color, shape.Weight, shape.Style, sx)
                        Select Case shape.Kind
                            Case ShapeType.Ellipse
                                g.DrawEllipse(pen, r)
                            Case ShapeType.RoundRect
                                Dim d As Single = Math.Min(shape.Radius * 2 * sx, Math.Min(r.Width, r.Height))
                                If d <= 0 Then
                                    g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                                Else
                                    Using path As New GraphicsPath()
                                        path.AddArc(r.X, r.Y, d, d, 180, 90)
                                        path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                                        path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                                        path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                                        path.CloseFigure()
                                        g.DrawPath(pen, path)
                                    End Using
                                End If
                            Case Else
                                g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                        End Select
                    End Using
                ElseIf TypeOf item Is PageImage Then
                    Dim picture As PageImage = DirectCast(item, PageImage)
                    Dim target As RectangleF = picture.Target()
                    Dim state As GraphicsState = g.Save()
                    g.SetClip(toBounds(picture.Bounds), CombineMode.Intersect)
                    g.DrawImage(picture.Image, toBounds(target))
                    g.Restore(state)
                End If
            Next
        End Sub

        ''' <summary>A line weight of 1 is one pixel at 96 pixels per inch.</summary>
        Private Shared Function MakePen(color As Color, weight As Single, style As LineStyle, scale As Single) As Pen
            Dim pen As New Pen(color, Math.Max(weight / Dpi * scale, 1.0F))
            Select Case style
                Case LineStyle.Dash : pen.DashStyle = DashStyle.Dash
                Case LineStyle.Dot : pen.DashStyle = DashStyle.Dot
                Case LineStyle.DashDot : pen.DashStyle = DashStyle.DashDot
                Case LineStyle.DashDotDot : pen.DashStyle = DashStyle.DashDotDot
            End Select
            Return pen
        End Function
    End Class

    Friend MustInherit Class PageItem
    End Class

    Friend Class PageText
        Inherits PageItem

        Public Text As String
        Public Bounds As RectangleF
        Public Style As DDCssLib.CssStyle
        Public MultiLine As Boolean

        Public ReadOnly Property FontStyle As FontStyle
            Get
                Return If(Style.Bold, FontStyle.Bold, FontStyle.Regular) Or If(Style.Italic, FontStyle.Italic, FontStyle.Regular) Or If(Style.Underline, FontStyle.Underline, FontStyle.Regular)
            End Get
        End Property
    End Class

    Friend Class PageLine
        Inherits PageItem

        Public X1, Y1, X2, Y2 As Single
        Public Weight As Single
        Public Style As LineStyle
        Public Color As Color
    End Class

    Friend Class PageShape
        Inherits PageItem

        Public Bounds As RectangleF
        Public Kind As ShapeType
        ''' <summary>Corner radius in inches.</summary>
        Public Radius As Single
        Public Weight As Single
        Public Style As LineStyle
        Public Color As Color
    End Class

    Friend Class PageImage
        Inherits PageItem

        Public Bounds As RectangleF
        Public Image As Image
        Public SizeMode As SizeModes

        ''' <summary>
        ''' Where the whole image goes, in inches: stretched over the bounds, fitted inside them
        ''' keeping its shape (Zoom), or at its own size from the top left corner (Clip).
        ''' </summary>
        Public Function Target() As RectangleF
            Select Case SizeMode
                Case SizeModes.Stretch
                    Return Bounds
                Case SizeModes.Zoom
                    Dim scale As Single = Math.Min(Bounds.Width / Image.Width, Bounds.Height / Image.Height)
                    Dim w As Single = Image.Width * scale, h As Single = Image.Height * scale
                    Return New RectangleF(Bounds.X + (Bounds.Width - w) / 2, Bounds.Y + (Bounds.Height - h) / 2, w, h)
                Case Else
                    Return New RectangleF(Bounds.X, Bounds.Y, Image.Width / Image.HorizontalResolution, Image.Height / Image.VerticalResolution)
            End Select
        End Function
    End Class

End Namespace
