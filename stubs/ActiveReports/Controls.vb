' Stand-in for the DataDynamics ActiveReports report engine (not available here), written from the
' program's calls: the report controls arRentRoomBill's designer creates and sets. Positions and
' sizes are in inches from the top left corner of the control's section.
Imports System.ComponentModel
Imports System.IO
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    Public Enum ShapeType
        Rectangle
        Ellipse
        RoundRect
    End Enum

    Public Enum LineStyle
        Transparent
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
    End Enum

    Public Enum SizeModes
        Clip
        Stretch
        Zoom
    End Enum

    Public MustInherit Class ARControl
        Implements ISupportInitialize

        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property Tag As Object

        Public Property Location As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(value As PointF)
                Left = value.X
                Top = value.Y
            End Set
        End Property

        Public Property Size As SizeF
            Get
                Return New SizeF(Width, Height)
            End Get
            Set(value As SizeF)
                Width = value.Width
                Height = value.Height
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend ReadOnly Property Bounds As RectangleF
            Get
                Return New RectangleF(Left, Top, Width, Height)
            End Get
        End Property

        ''' <summary>
        ''' Adds what the control shows, as it is at this moment, to the page; (x, y) is where its
        ''' section's top left corner lies on the page.
        ''' </summary>
        Friend MustOverride Sub Place(page As Page, x As Single, y As Single, sheet As DDCssLib.StyleSheet)

        Friend Shared Function Offset(bounds As RectangleF, x As Single, y As Single) As RectangleF
            bounds.Offset(x, y)
            Return bounds
        End Function

        Friend Shared Function TextStyle(sheet As DDCssLib.StyleSheet, style As String) As DDCssLib.CssStyle
            Return DDCssLib.CssStyle.Parse(style, sheet.Resolve("Normal"))
        End Function
    End Class

    Public Class Label
        Inherits ARControl

        Public Property Text As String = ""
        Public Property Style As String = ""
        Public Property HyperLink As String
        Public Property MultiLine As Boolean = True

        Friend Overrides Sub Place(page As Page, x As Single, y As Single, sheet As DDCssLib.StyleSheet)
            page.Items.Add(New PageText With {.Text = Text, .Bounds = Offset(Bounds, x, y), .Style = TextStyle(sheet, Style), .MultiLine = MultiLine})
        End Sub
    End Class

    Public Class TextBox
        Inherits ARControl

        Private _value As Object

        Public Property Text As String = ""
        Public Property Style As String = ""
        Public Property DataField As String = ""
        Public Property OutputFormat As String = ""
        Public Property MultiLine As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean

        ''' <summary>
        ''' Setting a value shows it as text, through OutputFormat when one is set.
        ''' </summary>
        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                If value Is Nothing OrElse IsDBNull(value) Then
                    Text = ""
                ElseIf String.IsNullOrEmpty(OutputFormat) Then
                    Text = CStr(value)
                Else
                    Text = Microsoft.VisualBasic.Format(value, OutputFormat)
                End If
            End Set
        End Property

        ''' <summary>
        ''' CanGrow and CanShrink are set but never read here: the text keeps the box's fixed bounds
        ''' and is clipped or wrapped inside them, whereas in ActiveReports a TextBox with CanGrow
        ''' set grows taller to fit its text.
        ''' </summary>
        Friend Overrides Sub Place(page As Page, x As Single, y As Single, sheet As DDCssLib.StyleSheet)
            page.Items.Add(New PageText With {.Text = Text, .Bounds = Offset(Bounds, x, y), .Style = TextStyle(sheet, Style), .MultiLine = MultiLine})
        End Sub
    End Class

    Public Class Line
        Inherits ARControl

        Public Property X1 As Single
        Public Property Y1 As Single
        Public Property X2 As Single
        Public Property Y2 As Single
        Public Property LineWeight As Single = 1
        Public Property LineStyle As LineStyle = LineStyle.Solid
        Public Property LineColor As Color = Color.Black

        Friend Overrides Sub Place(page As Page, x As Single, y As Single, sheet As DDCssLib.StyleSheet)
            page.Items.Add(New PageLine With {.X1 = x + X1, .Y1 = y + Y1, .X2 = x + X2, .Y2 = y + Y2, .Weight = LineWeight, .Style = LineStyle, .Color = LineColor})
        End Sub
    End Class

    Public Class Shape
        Inherits ARControl

        Public Property Style As ShapeType = ShapeType.Rectangle
        ''' <summary>Corner rounding of a RoundRect, in percent of its shorter side.</summary>
        Public Property RoundingRadius As Single
        Public Property LineWeight As Single = 1
        Public Property LineStyle As LineStyle = LineStyle.Solid
        Public Property LineColor As Color = Color.Black

        Friend Overrides Sub Place(page As Page, x As Single, y As Single, sheet As DDCssLib.StyleSheet)
            Dim radius As Single = If(Style = ShapeType.RoundRect, Math.Min(Width, Height) * RoundingRadius / 100.0F, 0.0F)
            page.Items.Add(New PageShape With {.Bounds = Offset(Bounds, x, y), .Kind = Style, .Radius = radius, .Weight = LineWeight, .Style = LineStyle, .Color = LineColor})
        End Sub
    End Class

    Public Class Picture
        Inherits ARControl

        Public Property Image As Image
        Public Property SizeMode As SizeModes = SizeModes.Clip

        ''' <summary>
        ''' The picture as stored image data; setting it loads the image from the stream.
        ''' </summary>
        Public Property ImageData As Stream
            Get
                If Image Is Nothing Then Return Nothing
                Dim data As New MemoryStream()
                Image.Save(data, Imaging.ImageFormat.Png)
                data.Position = 0
                Return data
            End Get
            Set(value As Stream)
                Image = If(value Is Nothing, Nothing, Image.FromStream(value))
            End Set
        End Property

        Friend Overrides Sub Place(page As Page, x As Single, y As Single, sheet As DDCssLib.StyleSheet)
            If Image Is Nothing Then Return
            page.Items.Add(New PageImage With {.Bounds = Offset(Bounds, x, y), .Image = Image, .SizeMode = SizeMode})
        End Sub
    End Class

    ''' <summary>
    ''' Cross-section controls start in one section (Top) and end in the page footer (Bottom,
    ''' measured from the footer's top); the report places them once both are on the page.
    ''' </summary>
    Public MustInherit Class CrossSectionControl
        Inherits ARControl

        Public Property Bottom As Single
        Public Property LineWeight As Single = 1
        Public Property LineStyle As LineStyle = LineStyle.Solid
        Public Property LineColor As Color = Color.Black

        Friend Overrides Sub Place(page As Page, x As Single, y As Single, sheet As DDCssLib.StyleSheet)
        End Sub

        Friend MustOverride Sub PlaceSpan(page As Page, x As Single, startY As Single, endY As Single)
    End Class

    Public Class CrossSectionLine
        Inherits CrossSectionControl

        Friend Overrides Sub PlaceSpan(page As Page, x As Single, startY As Single, endY As Single)
            page.Items.Add(New PageLine With {.X1 = x + Left, .Y1 = startY + Top, .X2 = x + Left, .Y2 = endY + Bottom, .Weight = LineWeight, .Style = LineStyle, .Color = LineColor})
        End Sub
    End Class

    Public Class CrossSectionBox
        Inherits CrossSectionControl

        Public Property Right As Single
        Public Property Radius As Single

        Friend Overrides Sub PlaceSpan(page As Page, x As Single, startY As Single, endY As Single)
            Dim bounds As RectangleF = RectangleF.FromLTRB(x + Left, startY + Top, x + Right, endY + Bottom)
            page.Items.Add(New PageShape With {.Bounds = bounds, .Kind = If(Radius > 0, ShapeType.RoundRect, ShapeType.Rectangle), .Radius = Radius, .Weight = LineWeight, .Style = LineStyle, .Color = LineColor})
        End Sub
    End Class

End Namespace
