' Stand-in for DevExpress.XtraCharts.ChartControl: draws its series from DataSource (pie/doughnut slices for
' one value per point, horizontal date bars for a Gantt view), exports the points to xls, pdf, html and mht
' files, and prints the chart through a PrintDocument.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraCharts

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Palette() As Color = {Color.SteelBlue, Color.IndianRed, Color.OliveDrab, Color.Goldenrod,
            Color.MediumPurple, Color.Teal, Color.Chocolate, Color.SlateGray, Color.PaleVioletRed, Color.CadetBlue}

        Private dataSourceValue As Object
        Private ReadOnly seriesList As New List(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        ''' <summary>
        ''' AppearanceName and PaletteName are stored but never read. DevExpress applies the named
        ''' appearance and palette, whereas here colours always come from the fixed ten-colour
        ''' Palette, shifted by PaletteBaseColorNumber.
        ''' </summary>
        Public Property AppearanceName As String = ""
        Public Property PaletteName As String = ""
        Public Property PaletteBaseColorNumber As Integer
        ''' <summary>
        ''' Only stored: the mouse selects nothing here, unlike DevExpress, where this lets series
        ''' and points be selected at runtime.
        ''' </summary>
        Public Property RuntimeSelection As Boolean
        Public Property Diagram As Diagram
        Public ReadOnly Property SeriesTemplate As New Series
        Public ReadOnly Property Titles As New List(Of ChartTitle)

        Public ReadOnly Property IsPrintingAvailable() As Boolean
            Get
                ' This always returns True here. In DevExpress it is true only when the
                ' XtraPrinting library is available.
                Return True
            End Get
        End Property

        Public Property DataSource() As Object
            Get
                Return dataSourceValue
            End Get
            Set(ByVal value As Object)
                dataSourceValue = value
                RefreshData()
            End Set
        End Property

        ''' <summary>The chart's series; each one's Points hold what the chart draws and exports.</summary>
        Public Property SeriesSerializable() As Series()
            Get
                Return seriesList.ToArray()
            End Get
            Set(ByVal value As Series())
                seriesList.Clear()
                seriesList.AddRange(value)
                RefreshData()
            End Set
        End Property

        ''' <summary>Reads the points again from DataSource and redraws.</summary>
        Public Sub RefreshData()
            Dim rows As IEnumerable = TryCast(dataSourceValue, IEnumerable)
            If TypeOf dataSourceValue Is IListSource Then rows = CType(dataSourceValue, IListSource).GetList()
            For Each s As Series In seriesList
                s.Bind(rows)
            Next
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RefreshData()
        End Sub

#Region " Drawing "

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            DrawChart(e.Graphics, ClientRectangle)
        End Sub

        Private Function PointBrush(ByVal index As Integer, ByVal fill As FillStyle) As Brush
            Dim c As Color = Palette((index + PaletteBaseColorNumber) Mod Palette.Length)
            If fill IsNot Nothing AndAlso fill.FillMode = FillMode.Hatch Then Return New HatchBrush(HatchStyle.WideUpwardDiagonal, Color.White, c)
            Return New SolidBrush(c)
        End Function

        Private Sub DrawChart(ByVal g As Graphics, ByVal bounds As Rectangle)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.FillRectangle(Brushes.White, bounds)
            Dim area As Rectangle = Rectangle.Inflate(bounds, -10, -10)
            Using titleFont As New Font(Font.FontFamily, Font.Size * 1.5F, FontStyle.Bold)
                For Each t As ChartTitle In Titles
                    If t.Text = "" Then Continue For
                    Dim h As Integer = CInt(g.MeasureString(t.Text, titleFont).Height)
                    Using sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                        g.DrawString(t.Text, titleFont, Brushes.Black, New RectangleF(area.X, area.Y, area.Width, h), sf)
                    End Using
                    area.Y += h : area.Height -= h
                Next
            End Using
            If seriesList.Count = 0 OrElse area.Width < 40 OrElse area.Height < 40 Then Return
            Dim partHeight As Integer = area.Height \ seriesList.Count
            For i As Integer = 0 To seriesList.Count - 1
                Dim part As New Rectangle(area.X, area.Y + i * partHeight, area.Width, partHeight)
                ' Pie3D and Doughnut3D views are drawn as flat 2D pies, while DevExpress renders
                ' them in 3D. Every other view is drawn as date bars.
                If TypeOf seriesList(i).View Is Pie3DSeriesView Then
                    DrawPie(g, seriesList(i), part)
                Else
                    DrawBars(g, seriesList(i), part)
                End If
            Next
        End Sub

        Private Sub DrawPie(ByVal g As Graphics, ByVal s As Series, ByVal r As Rectangle)
            Dim legendWidth As Integer = 0
            Dim total As Double = 0
            For Each p As SeriesPoint In s.Points
                legendWidth = Math.Max(legendWidth, CInt(g.MeasureString(PointText(p), Font).Width) + 30)
                total += Math.Max(0, CDbl(p.Values(0)))
            Next
            legendWidth = Math.Min(legendWidth, r.Width \ 2)
            Dim d As Integer = Math.Min(r.Width - legendWidth - 20, r.Height - 20)
            If d < 10 Then Return
            Dim pie As New Rectangle(r.X + 10, r.Y + (r.Height - d) \ 2, d, d)
            Dim view As Pie3DSeriesView = CType(s.View, Pie3DSeriesView)
            Dim explode As Integer = If(view.ExplodeMode = PieExplodeMode.All, d \ 25, 0)
            Dim start As Single = -90
            For i As Integer = 0 To s.Points.Count - 1
                If total <= 0 Then Exit For
                Dim sweep As Single = CSng(360 * Math.Max(0, CDbl(s.Points(i).Values(0))) / total)
                Dim middle As Double = (start + sweep / 2) * Math.PI / 180
                Dim slice As Rectangle = Rectangle.Inflate(pie, -explode, -explode)
                slice.Offset(CInt(explode * Math.Cos(middle)), CInt(explode * Math.Sin(middle)))
                Using b As Brush = PointBrush(i, Nothing)
                    g.FillPie(b, slice, start, sweep)
                End Using
                g.DrawPie(Pens.White, slice, start, sweep)
                start += sweep
            Next
            If TypeOf view Is Doughnut3DSeriesView Then g.FillEllipse(Brushes.White, Rectangle.Inflate(pie, -d \ 4, -d \ 4))
            Dim y As Integer = r.Y + 10
            For i As Integer = 0 To s.Points.Count - 1
                Using b As Brush = PointBrush(i, Nothing)
                    g.FillRectangle(b, pie.Right + 20, y + 2, 12, 12)
                End Using
                g.DrawString(PointText(s.Points(i)), Font, Brushes.Black, pie.Right + 36, y)
                y += Font.Height + 4
            Next
        End Sub

        Private Sub DrawBars(ByVal g As Graphics, ByVal s As Series, ByVal r As Rectangle)
            If s.Points.Count = 0 OrElse s.Points(0).Values.Length < 2 Then Return
            Dim first As Date = Date.MaxValue, last As Date = Date.MinValue
            Dim labelWidth As Integer = 0
            For Each p As SeriesPoint In s.Points
                For Each v As Object In p.Values
                    If ToDate(v) < first Then first = ToDate(v)
                    If ToDate(v) > last Then last = ToDate(v)
                Next
                labelWidth = Math.Max(labelWidth, CInt(g.MeasureString(p.Argument, Font).Width) + 10)
            Next
            first = first.Date
            If last <= first Then last = first.AddDays(1)
            Dim gantt As GanttDiagram = TryCast(Diagram, GanttDiagram)
            Dim axis As Axis = If(gantt Is Nothing, New Axis, gantt.AxisY)
            Dim plot As New Rectangle(r.X + labelWidth, r.Y + 5, r.Width - labelWidth - 30, r.Height - 65)
            If plot.Width < 20 OrElse plot.Height < 20 Then Return
            Dim span As Double = (last - first).TotalDays
            If gantt IsNot Nothing AndAlso gantt.FillStyle.FillMode = FillMode.Hatch Then
                Using b As New HatchBrush(HatchStyle.Percent10, Color.LightGray, Color.White)
                    g.FillRectangle(b, plot)
                End Using
            End If
            ' Grid lines and date labels across the value axis.
            Dim stepDays As Double = If(axis.GridSpacingAuto, Math.Max(1, Math.Ceiling(span / 8)), Math.Max(1, axis.GridSpacing))
            Do While span / stepDays > plot.Width / 40
                stepDays *= 2
            Loop
            Dim format As String = If(axis.DateTimeOptions.Format = DateTimeFormat.MonthAndDay, "MMM d", "d")
            Dim tick As Date = first
            Do While tick <= last
                Dim x As Single = CSng(plot.X + (tick - first).TotalDays / span * plot.Width)
                g.DrawLine(Pens.Gainsboro, x, plot.Top, x, plot.Bottom)
                Dim state As GraphicsState = g.Save()
                g.TranslateTransform(x, plot.Bottom + 4)
                g.RotateTransform(axis.Label.Angle)
                g.DrawString(tick.ToString(format), Font, Brushes.Black, 0, 0)
                g.Restore(state)
                tick = tick.AddDays(stepDays)
            Loop
            g.DrawRectangle(Pens.Gray, plot)
            Dim view As OverlappedGanttSeriesView = TryCast(s.View, OverlappedGanttSeriesView)
            Dim rowHeight As Single = CSng(plot.Height / s.Points.Count)
            Dim barHeight As Single = rowHeight * CSng(If(view Is Nothing, 0.6, view.BarWidth))
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As SeriesPoint = s.Points(i)
                Dim x1 As Single = CSng(plot.X + (ToDate(p.Values(0)) - first).TotalDays / span * plot.Width)
                Dim x2 As Single = CSng(plot.X + (ToDate(p.Values(1)) - first).TotalDays / span * plot.Width)
                Dim bar As New RectangleF(Math.Min(x1, x2), plot.Y + i * rowHeight + (rowHeight - barHeight) / 2, Math.Max(2, Math.Abs(x2 - x1)), barHeight)
                If view IsNot Nothing AndAlso view.Shadow.Visible Then
                    Using b As New SolidBrush(Color.FromArgb(80, Color.Black))
                        g.FillRectangle(b, bar.X + view.Shadow.Size, bar.Y + view.Shadow.Size, bar.Width, bar.Height)
                    End Using
                End If
                Using b As Brush = PointBrush(i, If(view Is Nothing, Nothing, view.FillStyle))
                    g.FillRectangle(b, bar)
                End Using
                If view IsNot Nothing AndAlso Not view.Border.Color.IsEmpty Then
                    Using pen As New Pen(view.Border.Color)
                        g.DrawRectangle(pen, bar.X, bar.Y, bar.Width, bar.Height)
                    End Using
                End If
                g.DrawString(p.Argument, Font, Brushes.Black, r.X, plot.Y + i * rowHeight + (rowHeight - Font.Height) / 2)
            Next
        End Sub

        Private Shared Function ToDate(ByVal value As Object) As Date
            If TypeOf value Is Date Then Return CDate(value)
            Return Date.FromOADate(CDbl(value))
        End Function

#End Region

#Region " Export "

        Private Shared Function FormatValue(ByVal value As Object) As String
            If TypeOf value Is Date Then Return CDate(value).ToShortDateString()
            Return Convert.ToString(value)
        End Function

        Private Shared Function PointText(ByVal p As SeriesPoint) As String
            Dim parts As New List(Of String)
            For Each v As Object In p.Values
                parts.Add(FormatValue(v))
            Next
            Return p.Argument & ": " & String.Join(" - ", parts.ToArray())
        End Function

        ''' <summary>A series as a table: a header row (member names), then argument and values of each point.</summary>
        Private Shared Function Rows(ByVal s As Series) As List(Of Object())
            Dim table As New List(Of Object())
            Dim header As New List(Of Object)
            header.Add(s.ArgumentDataMember)
            header.AddRange(s.ValueDataMembers)
            table.Add(header.ToArray())
            For Each p As SeriesPoint In s.Points
                Dim row As New List(Of Object)
                row.Add(p.Argument)
                row.AddRange(p.Values)
                table.Add(row.ToArray())
            Next
            Return table
        End Function

        Private Function HtmlTables(ByVal title As String, ByVal charset As String) As String
            Dim html As New StringBuilder()
            html.Append("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=" & charset & """>")
            html.Append("<title>" & Net.WebUtility.HtmlEncode(title) & "</title></head><body>" & vbCrLf)
            For Each s As Series In seriesList
                html.Append("<table border=""1""><caption>" & Net.WebUtility.HtmlEncode(s.Name) & "</caption>" & vbCrLf)
                Dim table As List(Of Object()) = Rows(s)
                For i As Integer = 0 To table.Count - 1
                    Dim cell As String = If(i = 0, "th", "td")
                    html.Append("<tr>")
                    For Each v As Object In table(i)
                        html.Append("<" & cell & ">" & Net.WebUtility.HtmlEncode(FormatValue(v)) & "</" & cell & ">")
                    Next
                    html.Append("</tr>" & vbCrLf)
                Next
                html.Append("</table>" & vbCrLf)
            Next
            html.Append("</body></html>" & vbCrLf)
            Return html.ToString()
        End Function

        ''' <summary>
        ''' All exports here write the series' points as tables or text lines. DevExpress exports
        ''' the rendered chart picture.
        ''' </summary>
        Public Sub ExportToHtml(ByVal filePath As String, ByVal options As HtmlExportOptions)
            File.WriteAllText(filePath, HtmlTables(options.Title, options.CharacterSet), Encoding.GetEncoding(options.CharacterSet))
        End Sub

        Public Sub ExportToMht(ByVal filePath As String, ByVal options As MhtExportOptions)
            Dim body As Byte() = Encoding.GetEncoding(options.CharacterSet).GetBytes(HtmlTables(options.Title, options.CharacterSet))
            Dim mht As New StringBuilder()
            mht.Append("MIME-Version: 1.0" & vbCrLf & "Subject: " & options.Title & vbCrLf)
            mht.Append("Content-Type: multipart/related; boundary=""----=_NextPart_Chart""; type=""text/html""" & vbCrLf & vbCrLf)
            mht.Append("------=_NextPart_Chart" & vbCrLf & "Content-Type: text/html; charset=""" & options.CharacterSet & """" & vbCrLf)
            mht.Append("Content-Transfer-Encoding: base64" & vbCrLf & "Content-Location: file:///" & Uri.EscapeDataString(Name) & ".htm" & vbCrLf & vbCrLf)
            mht.Append(Convert.ToBase64String(body, Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
            mht.Append("------=_NextPart_Chart--" & vbCrLf)
            File.WriteAllText(filePath, mht.ToString(), Encoding.ASCII)
        End Sub

        ''' <summary>An Excel 2003 XML workbook (SpreadsheetML), one row per point under each series' header row.</summary>
        Public Sub ExportToXls(ByVal filePath As String)
            ' An XML workbook is written whatever the file extension, unlike the binary XLS file
            ' that DevExpress writes.
            Dim xml As New StringBuilder()
            xml.Append("<?xml version=""1.0""?>" & vbCrLf & "<?mso-application progid=""Excel.Sheet""?>" & vbCrLf)
            xml.Append("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">" & vbCrLf)
            xml.Append("<Worksheet ss:Name=""" & Security.SecurityElement.Escape(Name) & """><Table>" & vbCrLf)
            For Each s As Series In seriesList
                For Each row As Object() In Rows(s)
                    xml.Append("<Row>")
                    For Each v As Object In row
                        If TypeOf v Is Double Then
                            xml.Append("<Cell><Data ss:Type=""Number"">" & CDbl(v).ToString(Globalization.CultureInfo.InvariantCulture) & "</Data></Cell>")
                        Else
                            xml.Append("<Cell><Data ss:Type=""String"">" & Security.SecurityElement.Escape(FormatValue(v)) & "</Data></Cell>")
                        End If
                    Next
                    xml.Append("</Row>" & vbCrLf)
                Next
            Next
            xml.Append("</Table></Worksheet></Workbook>" & vbCrLf)
            File.WriteAllText(filePath, xml.ToString(), New UTF8Encoding(False))
        End Sub

        ''' <summary>A PDF of Helvetica text lines: each series' name, header and points, 50 lines a page.</summary>
        Public Sub ExportToPdf(ByVal filePath As String)
            ' Each series' name, its header and its point rows are written as text, not as the
            ' chart drawing that DevExpress puts in the PDF.
            Dim lines As New List(Of String)
            For Each s As Series In seriesList
                lines.Add(s.Name)
                For Each row As Object() In Rows(s)
                    Dim cells As New List(Of String)
                    For Each v As Object In row
                        cells.Add(FormatValue(v))
                    Next
                    lines.Add(String.Join("    ", cells.ToArray()))
                Next
                lines.Add("")
            Next
            Dim pageCount As Integer = Math.Max(1, (lines.Count + 49) \ 50)
            Dim objects As New List(Of String)
            Dim kids As New List(Of String)
            For k As Integer = 0 To pageCount - 1
                kids.Add((4 + 2 * k) & " 0 R")
            Next
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & String.Join(" ", kids.ToArray()) & "] /Count " & pageCount & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For k As Integer = 0 To pageCount - 1
                Dim text As New StringBuilder("BT /F1 10 Tf 14 TL 40 760 Td" & vbLf)
                For i As Integer = k * 50 To Math.Min(lines.Count, k * 50 + 50) - 1
                    text.Append("(" & lines(i).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                Next
                text.Append("ET")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * k) & " 0 R >>")
                objects.Add("<< /Length " & text.Length & " >>" & vbLf & "stream" & vbLf & text.ToString() & vbLf & "endstream")
            Next
            Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i As Integer = 0 To objects.Count - 1
                offsets.Add(pdf.Length)
                pdf.Append((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = pdf.Length
            pdf.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each offset As Integer In offsets
                pdf.Append(offset.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            ' One byte a character, so the offsets above are byte offsets.
            File.WriteAllBytes(filePath, Encoding.GetEncoding(28591).GetBytes(pdf.ToString()))
        End Sub

#End Region

#Region " Printing "

        Private Function CreatePrintDocument() As PrintDocument
            Dim doc As New PrintDocument()
            doc.DocumentName = Name
            AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                          ' Mono's printer Graphics places text in points (1/72 inch) whatever its page unit (1/100 inch),
                                          ' so the text landed 100/72 times farther out, the legend off the page: a printer gets points.
                                          Dim k As Single = If(doc.PrintController.IsPreview, 1, 0.72F)
                                          If k < 1 Then e.Graphics.PageUnit = GraphicsUnit.Point
                                          Dim m As Rectangle = e.MarginBounds
                                          DrawChart(e.Graphics, Rectangle.Round(New RectangleF(m.X * k, m.Y * k, m.Width * k, m.Height * k)))
                                      End Sub
            Return doc
        End Function

        Public Sub Print()
            Using doc As PrintDocument = CreatePrintDocument(), dialog As New PrintDialog()
                dialog.Document = doc
                If dialog.ShowDialog() = DialogResult.OK Then doc.Print()
            End Using
        End Sub

        Public Sub ShowPrintPreview()
            ' This opens the standard Windows Forms preview dialog rather than the DevExpress
            ' print preview form.
            Using doc As PrintDocument = CreatePrintDocument(), dialog As New PrintPreviewDialog()
                dialog.Document = doc
                dialog.ShowDialog()
            End Using
        End Sub

#End Region

    End Class

End Namespace
