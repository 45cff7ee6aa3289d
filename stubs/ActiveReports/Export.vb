' Stand-in for the DataDynamics ActiveReports report engine (not available here), written from the
' program's calls: PdfExport writes a Document's pages to a PDF file (with PDFsharp), one PDF page
' per page with its texts, lines, shapes and pictures where they were laid out; XlsExport writes
' them to an Excel 97-2003 workbook (with NPOI), one sheet per page, each text in a cell.
Imports System.IO
Imports DataDynamics.ActiveReports.Document
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace DataDynamics.ActiveReports.Export.Pdf

    Public Class PdfExport
        Private Shared _fontsReady As Boolean

        Public Sub Export(document As Global.DataDynamics.ActiveReports.Document.Document, filePath As String)
            If Not _fontsReady Then
                If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New SystemFontResolver()
                _fontsReady = True
            End If
            Using pdf As New PdfDocument()
                For Each page As Page In document.Pages
                    Dim pdfPage As PdfPage = pdf.AddPage()
                    pdfPage.Width = XUnit.FromInch(page.WidthInches)
                    pdfPage.Height = XUnit.FromInch(page.HeightInches)
                    Using g As XGraphics = XGraphics.FromPdfPage(pdfPage)
                        DrawPage(g, page)
                    End Using
                Next
                pdf.Save(filePath)
            End Using
        End Sub

        ''' <summary>PDF units are points, 72 to the inch.</summary>
        Private Shared Function Pt(inches As Single) As Double
            Return inches * 72.0
        End Function

        Private Shared Function ToXRect(r As RectangleF) As XRect
            Return New XRect(Pt(r.X), Pt(r.Y), Pt(r.Width), Pt(r.Height))
        End Function

        Private Shared Sub DrawPage(g As XGraphics, page As Page)
            For Each item As PageItem In page.Items
                If TypeOf item Is PageText Then
                    Dim text As PageText = DirectCast(item, PageText)
                    If String.IsNullOrEmpty(text.Text) Then Continue For
                    Dim style As XFontStyleEx = CType(CInt(text.FontStyle) And (XFontStyleEx.Bold Or XFontStyleEx.Italic Or XFontStyleEx.Underline), XFontStyleEx)
                    Dim font As New XFont(text.Style.FontFamily, text.Style.FontSize, style)
                    Dim format As XStringFormat = XStringFormats.TopLeft
                    If text.Style.Align = StringAlignment.Center Then format = XStringFormats.TopCenter
                    If text.Style.Align = StringAlignment.Far Then format = XStringFormats.TopRight
                    g.DrawString(text.Text, font, New XSolidBrush(XColor.FromArgb(text.Style.Color.ToArgb())), ToXRect(text.Bounds), format)
                ElseIf TypeOf item Is PageLine Then
                    Dim line As PageLine = DirectCast(item, PageLine)
                    If line.Style = LineStyle.Transparent Then Continue For
                    g.DrawLine(MakePen(line.Color, line.Weight, line.Style), Pt(line.X1), Pt(line.Y1), Pt(line.X2), Pt(line.Y2))
                ElseIf TypeOf item Is PageShape Then
                    Dim shape As PageShape = DirectCast(item, PageShape)
                    If shape.Style = LineStyle.Transparent Then Continue For
                    Dim pen As XPen = MakePen(shape.Color, shape.Weight, shape.Style)
                    Select Case shape.Kind
                        Case ShapeType.Ellipse
                            g.DrawEllipse(pen, ToXRect(shape.Bounds))
                        Case ShapeType.RoundRect
                            Dim d As Double = Pt(shape.Radius * 2)
                            g.DrawRoundedRectangle(pen, ToXRect(shape.Bounds), New XSize(d, d))
                        Case Else
                            g.DrawRectangle(pen, ToXRect(shape.Bounds))
                    End Select
                ElseIf TypeOf item Is PageImage Then
                    Dim picture As PageImage = DirectCast(item, PageImage)
                    Using data As New MemoryStream()
                        picture.Image.Save(data, Imaging.ImageFormat.Png)
                        data.Position = 0
                        Using image As XImage = XImage.FromStream(data)
                            Dim state As XGraphicsState = g.Save()
                            g.IntersectClip(ToXRect(picture.Bounds))
                            g.DrawImage(image, ToXRect(picture.Target()))
                            g.Restore(state)
                        End Using
                    End Using
                End If
            Next
        End Sub

        ''' <summary>A line weight of 1 is one pixel at 96 pixels per inch.</summary>
        Private Shared Function MakePen(color As Color, weight As Single, style As LineStyle) As XPen
            Dim pen As New XPen(XColor.FromArgb(color.ToArgb()), weight * 72.0 / Page.Dpi)
            Select Case style
                Case LineStyle.Dash : pen.DashStyle = XDashStyle.Dash
                Case LineStyle.Dot : pen.DashStyle = XDashStyle.Dot
                Case LineStyle.DashDot : pen.DashStyle = XDashStyle.DashDot
                Case LineStyle.DashDotDot : pen.DashStyle = XDashStyle.DashDotDot
            End Select
            Return pen
        End Function
    End Class

    ''' <summary>
    ''' Finds the font file for a family and style as the system's drawing does, through
    ''' fontconfig (fc-match), keeping to TrueType files, which PDFsharp embeds.
    ''' </summary>
    Friend Class SystemFontResolver
        Implements IFontResolver

        ''' <summary>
        ''' Fonts are looked up by running the fontconfig tool fc-match and reading the font file
        ''' path it prints, which only works where fontconfig is installed; ActiveReports' own PDF
        ''' export does not shell out to fc-match.
        ''' </summary>
        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim pattern As String = familyName & If(bold, ":bold", "") & If(italic, ":italic", "") & ":fontformat=TrueType"
            Dim info As New ProcessStartInfo("fc-match", "-f ""%{file}"" """ & pattern.Replace("""", "") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
            Using process As Process = Process.Start(info)
                Dim file As String = process.StandardOutput.ReadToEnd().Trim()
                process.WaitForExit()
                If file = "" Then Return Nothing
                Return New FontResolverInfo(file)
            End Using
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(faceName)
        End Function
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Export.Xls

    Public Class XlsExport
        ''' <summary>
        ''' One sheet per page. Texts standing at the same height on the page share a row, top to
        ''' bottom, and take its cells from left to right.
        ''' </summary>
        Public Sub Export(document As Global.DataDynamics.ActiveReports.Document.Document, filePath As String)
            Dim workbook As New HSSFWorkbook()
            Dim pageNumber As Integer = 0
            For Each page As Page In document.Pages
                pageNumber += 1
                Dim sheet As ISheet = workbook.CreateSheet("Page " & pageNumber)
                Dim texts As New List(Of PageText)
                For Each item As PageItem In page.Items
                    If TypeOf item Is PageText AndAlso Not String.IsNullOrEmpty(DirectCast(item, PageText).Text) Then texts.Add(DirectCast(item, PageText))
                Next
                Dim rowIndex As Integer = -1
                Dim column As Integer = 0
                Dim rowTop As Double = Double.NaN
                Dim row As IRow = Nothing
                ' Texts whose tops round to the same hundredth of an inch share a row and fill its
                ' cells from column 0 in left-to-right order, so their horizontal positions and
                ' any gaps are lost, unlike ActiveReports' XlsExport, which lays cells out on a
                ' grid built from the controls' positions.
                For Each text As PageText In texts.OrderBy(Function(t) Math.Round(t.Bounds.Y, 2)).ThenBy(Function(t) t.Bounds.X)
                    If Math.Round(text.Bounds.Y, 2) <> rowTop Then
                        rowTop = Math.Round(text.Bounds.Y, 2)
                        rowIndex += 1
                        row = sheet.CreateRow(rowIndex)
                        column = 0
                    End If
                    row.CreateCell(column).SetCellValue(text.Text)
                    column += 1
                Next
            Next
            Using stream As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                workbook.Write(stream)
            End Using
            workbook.Close()
        End Sub
    End Class

End Namespace
