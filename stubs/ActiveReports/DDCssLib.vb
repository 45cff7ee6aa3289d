' Stand-in for the DataDynamics ActiveReports report engine (not available here), written from the
' program's calls: the style sheet rules a report designer adds, and the reading of the CSS-like
' style strings ("font-size: 10pt; font-weight: bold; ...") that report controls carry.
Imports System.Collections.ObjectModel
Imports System.Globalization

Namespace DDCssLib

    ''' <summary>
    ''' A named style: the style text, and optionally the name of the rule it builds on.
    ''' </summary>
    Public Class StyleSheetRule
        Public Sub New(text As String, name As String)
            Me.New(text, name, Nothing)
        End Sub

        Public Sub New(text As String, name As String, baseName As String)
            Me.Text = text
            Me.Name = name
            Me.BaseName = baseName
        End Sub

        Public Property Text As String
        Public Property Name As String
        Public Property BaseName As String
    End Class

    Public Class StyleSheet
        Inherits Collection(Of StyleSheetRule)

        Public Function Find(name As String) As StyleSheetRule
            For Each rule As StyleSheetRule In Me
                If String.Equals(rule.Name, name, StringComparison.OrdinalIgnoreCase) Then Return rule
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The text style of a rule with the rules it builds on applied first.
        ''' </summary>
        Friend Function Resolve(name As String) As CssStyle
            Dim rule As StyleSheetRule = Find(name)
            If rule Is Nothing Then Return New CssStyle()
            Dim baseStyle As CssStyle = If(String.IsNullOrEmpty(rule.BaseName) OrElse String.Equals(rule.BaseName, name, StringComparison.OrdinalIgnoreCase), New CssStyle(), Resolve(rule.BaseName))
            Return CssStyle.Parse(rule.Text, baseStyle)
        End Function
    End Class

    ''' <summary>
    ''' The text attributes a style string sets; what it leaves out comes from the base style.
    ''' </summary>
    Friend Class CssStyle
        Public FontFamily As String = "Arial"
        Public FontSize As Single = 10
        Public Bold As Boolean
        Public Italic As Boolean
        Public Underline As Boolean
        Public Align As StringAlignment = StringAlignment.Near
        Public Color As Color = Color.Black

        Public Shared Function Parse(text As String, baseStyle As CssStyle) As CssStyle
            Dim style As CssStyle = DirectCast(baseStyle.MemberwiseClone(), CssStyle)
            If String.IsNullOrEmpty(text) Then Return style
            For Each declaration As String In text.Split(";"c)
                Dim colon As Integer = declaration.IndexOf(":"c)
                If colon < 0 Then Continue For
                Dim name As String = declaration.Substring(0, colon).Trim().ToLowerInvariant()
                Dim value As String = declaration.Substring(colon + 1).Trim().Trim(""""c, "'"c).Trim()
                If value = "" Then Continue For
                Select Case name
                    Case "font-family"
                        style.FontFamily = value
                    Case "font-size"
                        Dim size As Single
                        If Single.TryParse(value.ToLowerInvariant().Replace("pt", ""), NumberStyles.Float, CultureInfo.InvariantCulture, size) Then style.FontSize = size
                    Case "font-weight"
                        style.Bold = value.ToLowerInvariant() = "bold"
                    Case "font-style"
                        style.Italic = value.ToLowerInvariant() = "italic"
                    Case "text-decoration"
                        style.Underline = value.ToLowerInvariant().Contains("underline")
                    Case "text-align"
                        Select Case value.ToLowerInvariant()
                            Case "center" : style.Align = StringAlignment.Center
                            Case "right" : style.Align = StringAlignment.Far
                            Case Else : style.Align = StringAlignment.Near
                        End Select
                    Case "color"
                        If value.StartsWith("#") Then
                            style.Color = ColorTranslator.FromHtml(value)
                        ElseIf Color.FromName(value).IsKnownColor Then
                            style.Color = Color.FromName(value)
                        End If
                End Select
            Next
            Return style
        End Function
    End Class

End Namespace
