' Stand-in for TX Text Control's TXTextControl.TextControl: a text editor over a RichTextBox. Page view,
' headers and footers, fields, tables, images, text frames and links are plain objects (Parts.vb), shown
' as plain text in the editor and as one-line strips above and below it; PDF is written with PDFsharp.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace TXTextControl

    Public Enum StringStreamType
        RichTextFormat
        PlainText
    End Enum

    Public Enum BinaryStreamType
        ''' <summary>
        ''' Only RTF is offered here, while TX Text Control's binary stream types also include its
        ''' internal format and Word formats.
        ''' </summary>
        RichTextFormat
    End Enum

    Public Enum StreamType
        RichTextFormat
        PlainText
        AdobePDF
    End Enum

    Public Enum ViewMode
        NormalView
        PageView
    End Enum

    Public Enum FontUnderlineStyle
        None
        [Single]
        WordUnderline
    End Enum

    Public Enum ListType
        None
        Bullets
        [Decimal]
    End Enum

    <Flags()> Public Enum FindOptions
        None = 0
        WholeWord = 2
        MatchCase = 4
    End Enum

    Public Class TextControl
        Inherits Panel

        Friend Const LinesPerPage As Integer = 50
        Friend ReadOnly Box As New Editor With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.None, .HideSelection = False}
        Friend Active As HeaderFooter
        Private mViewMode As ViewMode = ViewMode.NormalView
        Private shownPage As Integer = 1
        Private printPages As List(Of List(Of String))
        Private printAligns As List(Of List(Of HorizontalAlignment))
        Private printPage As Integer
        Private WithEvents PrintDoc As New Printing.PrintDocument

        Public Event Changed As EventHandler
        Public Event DocumentLinkClicked(ByVal sender As Object, ByVal e As DocumentLinkEventArgs)

        Public ReadOnly Property Selection As Selection
        Public ReadOnly Property HeadersAndFooters As HeaderFooterCollection
        Public ReadOnly Property Tables As TableCollection
        Public ReadOnly Property Images As PartCollection(Of Image)
        Public ReadOnly Property TextFrames As PartCollection(Of TextFrame)
        Public ReadOnly Property HypertextLinks As PartCollection(Of HypertextLink)
        Public ReadOnly Property DocumentLinks As PartCollection(Of DocumentLink)
        Public ReadOnly Property DocumentTargets As PartCollection(Of DocumentTarget)
        Public Property RulerBar As RulerBar
        Public Property VerticalRulerBar As RulerBar
        Public Property StatusBar As StatusBar

        Public Sub New()
            Dim main As New Host(Me, Box)
            Controls.Add(Box)
            Selection = New Selection(Box)
            Tables = New TableCollection(main)
            Images = New PartCollection(Of Image)(main)
            TextFrames = New PartCollection(Of TextFrame)(main)
            HypertextLinks = New PartCollection(Of HypertextLink)(main)
            DocumentLinks = New PartCollection(Of DocumentLink)(main)
            DocumentTargets = New PartCollection(Of DocumentTarget)(main)
            HeadersAndFooters = New HeaderFooterCollection(Me)
            AddHandler Box.TextChanged, Sub()
                                            RaiseEvent Changed(Me, EventArgs.Empty)
                                            UpdateStrips()
                                        End Sub
            AddHandler Box.SelectionChanged, Sub() UpdateStrips()
            AddHandler Box.MouseUp, AddressOf LinkClick
        End Sub

        Public Overrides Property Text As String
            Get
                Return If(Box Is Nothing, "", Box.Text)
            End Get
            Set(ByVal value As String)
                If Box IsNot Nothing Then Box.Text = value
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub

#Region "Load and save"
        Public Sub Load(ByVal text As String, ByVal type As StringStreamType)
            If type = StringStreamType.RichTextFormat Then Box.Rtf = text Else Box.Text = text
            NewDocument()
        End Sub

        ''' <summary>
        ''' The type is ignored: the bytes are always decoded in the system's default code page and
        ''' read as RTF.
        ''' </summary>
        Public Sub Load(ByVal data As Byte(), ByVal type As BinaryStreamType)
            Load(System.Text.Encoding.Default.GetString(data), StringStreamType.RichTextFormat)
        End Sub

        Public Sub Load(ByVal path As String, ByVal type As StreamType)
            Load(System.IO.File.ReadAllText(path), If(type = StreamType.PlainText, StringStreamType.PlainText, StringStreamType.RichTextFormat))
        End Sub

        Public Sub Save(ByRef text As String, ByVal type As StringStreamType)
            text = If(type = StringStreamType.RichTextFormat, Box.Rtf, Box.Text)
        End Sub

        Public Sub Save(ByRef data As Byte(), ByVal type As BinaryStreamType)
            ' The type is ignored: the RTF is always encoded in the system's default code page.
            data = System.Text.Encoding.Default.GetBytes(Box.Rtf)
        End Sub

        Public Sub Save(ByVal path As String, ByVal type As StreamType)
            Select Case type
                Case StreamType.AdobePDF : SavePdf(path)
                Case StreamType.PlainText : System.IO.File.WriteAllText(path, Box.Text)
                Case Else : System.IO.File.WriteAllText(path, Box.Rtf)
            End Select
        End Sub

        Public Sub Clear()
            Box.Clear()
            NewDocument()
        End Sub

        ' A loaded or cleared document has no headers, footers, fields or tables of its own yet.
        Private Sub NewDocument()
            Box.Rescale(1, Box.Zoom)
            Tables.Host.Reset()
            For Each h In HeadersAndFooters.Items
                Controls.Remove(h.Box)
            Next
            HeadersAndFooters.Items.Clear()
            Active = Nothing
            UpdateStrips()
        End Sub
#End Region

#Region "Editing"
        Public Sub Cut()
            Box.Cut()
        End Sub
        Public Sub Copy()
            Box.Copy()
        End Sub
        Public Sub Paste()
            Box.Paste()
        End Sub
        Public Sub Undo()
            Box.Undo()
            Box.Invalidate()
        End Sub
        Public Sub Redo()
            Box.Redo()
            Box.Invalidate()
        End Sub
        Public Sub SelectAll()
            Box.SelectAll()
        End Sub

        Public Function Find(ByVal text As String, ByVal start As Integer, ByVal options As FindOptions) As Integer
            Find = Box.Find(text, start, CType(options, RichTextBoxFinds))
            If Find >= 0 Then Box.Select(Find, text.Length)
        End Function

        Public Sub Find()
            Dim dlg As New FindDialog(Box, False)
            dlg.Show(FindForm())
        End Sub

        Public Sub Replace()
            Dim dlg As New FindDialog(Box, True)
            dlg.Show(FindForm())
        End Sub

        Public Property ZoomFactor As Integer
            Get
                Return CInt(Box.Zoom * 100)
            End Get
            Set(ByVal value As Integer)
                Box.Zoom = value / 100.0F
            End Set
        End Property

        ' Page view shows the text as a sheet on a grey ground, with its header and footer strips.
        Public Property ViewMode As ViewMode
            Get
                Return mViewMode
            End Get
            Set(ByVal value As ViewMode)
                mViewMode = value
                Padding = If(value = ViewMode.PageView, New Padding(20), New Padding(0))
                BackColor = If(value = ViewMode.PageView, Color.Gray, SystemColors.Window)
                UpdateStrips()
            End Set
        End Property
#End Region

#Region "Pages"
        ''' <summary>
        ''' The count comes from PageTexts, at most 50 lines of at most 90 characters a page. TX
        ''' Text Control instead counts pages from its layout of fonts, margins and page size.
        ''' </summary>
        Public ReadOnly Property Pages As Integer
            Get
                Return PageTexts(Box.Text).Count
            End Get
        End Property

        Public ReadOnly Property InputPosition As InputPosition
            Get
                Return New InputPosition(PageTexts(Box.Text.Substring(0, Box.SelectionStart)).Count)
            End Get
        End Property

        ' The text laid out in pages: a form feed starts a page, lines are cut at 90 characters, and an
        ' image's line is followed by empty ones for the rows its picture takes. Given aligns, it is filled
        ' with each line's paragraph alignment, page by page.
        Friend Function PageTexts(ByVal text As String, Optional ByVal aligns As List(Of List(Of HorizontalAlignment)) = Nothing) As List(Of List(Of String))
            Dim pages As New List(Of List(Of String)), paragraphs = If(aligns Is Nothing, Nothing, Box.Alignments()), k = -1
            Dim sheets = text.Replace(vbCr, "").Split(ChrW(12))
            For sheet = 0 To sheets.Length - 1
                pages.Add(New List(Of String))
                aligns?.Add(New List(Of HorizontalAlignment))
                Dim lines = sheets(sheet).Split(ChrW(10))
                For j = 0 To lines.Length - 1
                    ' A form feed starts a page, not a paragraph.
                    If j > 0 OrElse sheet = 0 Then k += 1
                    Dim line = lines(j), pic = PictureOf(line), rows = If(pic Is Nothing, 1, CInt(Math.Ceiling(PictureSize(pic).Height / 12)))
                    Do
                        If pages(pages.Count - 1).Count + rows > LinesPerPage Then
                            pages.Add(New List(Of String))
                            aligns?.Add(New List(Of HorizontalAlignment))
                        End If
                        pages(pages.Count - 1).Add(line.Substring(0, Math.Min(90, line.Length)))
                        pages(pages.Count - 1).AddRange(Enumerable.Repeat("", rows - 1))
                        aligns?(aligns.Count - 1).AddRange(Enumerable.Repeat(paragraphs(k), rows))
                        line = line.Substring(Math.Min(90, line.Length))
                    Loop While line <> ""
                Next
            Next
            Return pages
        End Function

        ' Where a line or picture of that width starts on the page (between 50 and 545 points).
        Private Shared Function AlignedX(ByVal width As Single, ByVal align As HorizontalAlignment) As Single
            Return If(align = HorizontalAlignment.Center, 50 + (495 - width) / 2, If(align = HorizontalAlignment.Right, 545 - width, 50))
        End Function

        ' The image whose text fills the line, when its file holds a picture.
        Private Function PictureOf(ByVal line As String) As Image
            Return Images.FirstOrDefault(Function(i) i.Shown() = line AndAlso i.Picture() IsNot Nothing)
        End Function

        ' The size in points that a picture takes on a page: its own, made smaller to fit the page.
        Private Shared Function PictureSize(ByVal part As Image) As SizeF
            Dim pic = part.Picture(), w = pic.Width * 72.0F / pic.HorizontalResolution, h = pic.Height * 72.0F / pic.VerticalResolution
            Dim k = Math.Min(1.0F, Math.Min(495 / w, LinesPerPage * 12 / h))
            Return New SizeF(w * k, h * k)
        End Function

        ' The header or footer of a page: the first-page one on page 1 when it has text, else the primary one.
        Friend Function Strip(ByVal page As Integer, ByVal header As Boolean) As HeaderFooter
            Dim first = HeadersAndFooters.GetItem(If(header, HeaderFooterType.FirstHeader, HeaderFooterType.FirstFooter))
            If page = 1 AndAlso first IsNot Nothing AndAlso first.Text <> "" Then Return first
            Return HeadersAndFooters.GetItem(If(header, HeaderFooterType.PrimaryHeader, HeaderFooterType.PrimaryFooter))
        End Function

        ' Shows the strips of the page at the input position, with its page numbers, and the status line.
        Friend Sub UpdateStrips()
            If HeadersAndFooters Is Nothing Then Return
            Dim page = InputPosition.Page
            If page <> shownPage Then
                shownPage = page
                For Each h In HeadersAndFooters.Items
                    For Each p In h.PageNumberFields
                        h.Host.Replace(p, p.Shown())
                    Next
                Next
            End If
            For Each h In HeadersAndFooters.Items
                h.Box.Visible = mViewMode = ViewMode.PageView AndAlso (h Is Active OrElse (h.Text <> "" AndAlso h Is Strip(page, h.IsHeader)))
            Next
            If StatusBar IsNot Nothing Then StatusBar.SetText("Page " & page & " of " & Pages)
        End Sub

        ' Draws the texts at their baselines, aligned as their paragraphs, and each image's picture in place of its text.
        Private Sub DrawPage(ByVal pages As List(Of List(Of String)), ByVal aligns As List(Of List(Of HorizontalAlignment)), ByVal n As Integer, ByVal draw As Action(Of String, Single, HorizontalAlignment), ByVal picture As Action(Of Image, RectangleF))
            Dim put = Sub(s As String, y As Single, a As HorizontalAlignment)
                          If s <> "" Then draw(s.Replace(vbTab, "    "), y, a)
                      End Sub
            If Strip(n, True) IsNot Nothing Then put(Strip(n, True).TextFor(n), 40, HorizontalAlignment.Left)
            For i = 0 To pages(n - 1).Count - 1
                Dim part = PictureOf(pages(n - 1)(i)), a = aligns(n - 1)(i)
                If part Is Nothing Then
                    put(pages(n - 1)(i), 80 + i * 12, a)
                Else
                    Dim size = PictureSize(part)
                    picture(part, New RectangleF(New PointF(AlignedX(size.Width, a), 70 + i * 12), size))
                End If
            Next
            If Strip(n, False) IsNot Nothing Then put(Strip(n, False).TextFor(n), 800, HorizontalAlignment.Left)
        End Sub

        Private Sub SavePdf(ByVal path As String)
            If System.IO.Path.DirectorySeparatorChar = "/"c AndAlso GlobalFontSettings.FontResolver Is Nothing Then
                GlobalFontSettings.FontResolver = New FontFiles()
            End If
            Dim aligns As New List(Of List(Of HorizontalAlignment)), pages = PageTexts(Box.Text, aligns)
            ' Every line is written in 10-point Arial, so the PDF loses the text's own fonts,
            ' sizes, bold, italic and colours, which TX Text Control's PDF export keeps.
            Dim font As New XFont("Arial", 10, XFontStyleEx.Regular, New XPdfFontOptions(PdfFontEncoding.WinAnsi))
            Using pdf As New PdfDocument()
                pdf.Options.NoCompression = True
                pdf.Options.CompressContentStreams = False
                For n = 1 To pages.Count
                    Using g = XGraphics.FromPdfPage(pdf.AddPage())
                        DrawPage(pages, aligns, n, Sub(s, y, a) g.DrawString(s, font, XBrushes.Black, AlignedX(CSng(g.MeasureString(s, font).Width), a), y),
                                 Sub(part, r)
                                     Using data As New System.IO.MemoryStream()
                                         part.Picture().Save(data, System.Drawing.Imaging.ImageFormat.Png)
                                         Using pic = XImage.FromStream(data)
                                             g.DrawImage(pic, r.X, r.Y, r.Width, r.Height)
                                         End Using
                                     End Using
                                 End Sub)
                    End Using
                Next
                pdf.Save(path)
            End Using
        End Sub

        Public Sub Print(ByVal docName As String)
            PrintDoc.DocumentName = docName
            PrintDoc.Print()
        End Sub

        ' The preview draws the pages as pictures itself: Mono's print preview needs an installed printer.
        Public Sub PrintPreview(ByVal docName As String)
            Dim aligns As New List(Of List(Of HorizontalAlignment)), pages = PageTexts(Box.Text, aligns)
            Using f As New Form With {.Text = docName, .Size = New Size(660, 720), .ShowInTaskbar = False}
                Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
                For n = 1 To pages.Count
                    Dim sheet As New Bitmap(595, 842)
                    sheet.SetResolution(72, 72)
                    Using g = Graphics.FromImage(sheet)
                        g.Clear(Color.White)
                        DrawSheet(g, pages, aligns, n)
                    End Using
                    flow.Controls.Add(New PictureBox With {.Image = sheet, .Size = sheet.Size})
                Next
                f.Controls.Add(flow)
                f.ShowDialog(Me)
            End Using
        End Sub

        Private Sub DrawSheet(ByVal g As Graphics, ByVal pages As List(Of List(Of String)), ByVal aligns As List(Of List(Of HorizontalAlignment)), ByVal n As Integer)
            g.PageUnit = GraphicsUnit.Point
            Using f As New Font("Arial", 10)
                DrawPage(pages, aligns, n, Sub(s, y, a) g.DrawString(s, f, Brushes.Black, AlignedX(g.MeasureString(s, f).Width, a), y - 10), Sub(part, r) g.DrawImage(part.Picture(), r))
            End Using
        End Sub

        Private Sub PrintDoc_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles PrintDoc.BeginPrint
            printAligns = New List(Of List(Of HorizontalAlignment))
            printPages = PageTexts(Box.Text, printAligns)
            printPage = 1
        End Sub

        Private Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
            DrawSheet(e.Graphics, printPages, printAligns, printPage)
            printPage += 1
            e.HasMorePages = printPage <= printPages.Count
        End Sub
#End Region

#Region "Links"
        Private Sub LinkClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim at = Box.SelectionStart
            For Each link In DocumentLinks
                If Box.SelectionLength = 0 AndAlso link.At <= at AndAlso at < link.At + link.Span Then
                    OnDocumentLinkClicked(New DocumentLinkEventArgs(link))
                    Exit For
                End If
            Next
        End Sub

        Protected Overridable Sub OnDocumentLinkClicked(ByVal e As DocumentLinkEventArgs)
            RaiseEvent DocumentLinkClicked(Me, e)
        End Sub
#End Region

#Region "Dialogs"
        ' The dialog shows and takes sizes at 100 %, whatever the zoom.
        Public Function FontDialog() As DialogResult
            Dim f = If(Box.SelectionFont, Box.Font)
            Using dlg As New System.Windows.Forms.FontDialog With {.Font = New Font(f.FontFamily, f.Size / Box.Zoom, f.Style, f.Unit), .Color = Box.SelectionColor, .ShowColor = True}
                FontDialog = dlg.ShowDialog(Me)
                If FontDialog = DialogResult.OK Then
                    Box.SelectionFont = New Font(dlg.Font.FontFamily, dlg.Font.Size * Box.Zoom, dlg.Font.Style, dlg.Font.Unit)
                    Box.SelectionColor = dlg.Color
                End If
            End Using
        End Function

        Public Function ParagraphFormatDialog() As DialogResult
            Return PropertiesDialog("Paragraph", Selection.ParagraphFormat)
        End Function

        Public Function TabDialog() As DialogResult
            Return PropertiesDialog("Tabs", Selection.ParagraphFormat)
        End Function

        ''' <summary>
        ''' This opens the selection's character properties in a property grid, whereas TX Text
        ''' Control's formatting styles dialog is for creating, changing and applying named styles.
        ''' </summary>
        Public Function FormattingStylesDialog() As DialogResult
            Return PropertiesDialog("Formatting", Selection)
        End Function

        Public Function TableFormatDialog() As DialogResult
            Return PropertiesDialog("Table", Tables.GetItem())
        End Function

        Public Function ImageAttributesDialog() As DialogResult
            Return PropertiesDialog("Image", Images.AtInput())
        End Function

        Public Function TextFrameAttributesDialog() As DialogResult
            Return PropertiesDialog("Text Frame", TextFrames.AtInput())
        End Function

        ' A plain form with a property grid over the object; an image or frame is shown anew afterwards.
        Private Function PropertiesDialog(ByVal title As String, ByVal item As Object) As DialogResult
            If item Is Nothing Then Return DialogResult.None
            Using f As New Form With {.Text = title, .ClientSize = New Size(320, 300), .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False}
                f.Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = item, .ToolbarVisible = False, .HelpVisible = False})
                Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                f.Controls.Add(ok)
                f.AcceptButton = ok
                PropertiesDialog = f.ShowDialog(Me)
            End Using
            If TypeOf item Is Image OrElse TypeOf item Is TextFrame Then
                Dim part As TextPart = item
                part.Host.Replace(part, part.Shown())
            End If
        End Function
#End Region

    End Class

    ' The editor's RichTextBox, with what Mono's lacks: the text keeps its formatting when the handle is made,
    ' the zoom shows the text at scaled sizes while Rtf stays at 100 %, and Rtf holds each paragraph's
    ' alignment and characters above U+00FF as \uN?.
    Friend Class Editor
        Inherits RichTextBox
        Private mZoom As Single = 1
        Private Quiet As Boolean

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            Dim kept = If(TextLength > 0, Rtf, Nothing)
            MyBase.OnHandleCreated(e)
            If kept IsNot Nothing Then
                Quiet = True
                Rtf = kept
                Quiet = False
                Rescale(1, mZoom)
            End If
        End Sub

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            If Not Quiet Then MyBase.OnSelectionChanged(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not Quiet Then MyBase.OnTextChanged(e)
        End Sub

        Friend Property Zoom As Single
            Get
                Return mZoom
            End Get
            Set(ByVal value As Single)
                Rescale(mZoom, value)
                mZoom = value
            End Set
        End Property

        ' Sets each run of one font anew at its size times (to / from); in an empty text, the caret's font.
        Friend Sub Rescale(ByVal from As Single, ByVal [to] As Single)
            If from = [to] Then Return
            Dim keep = New Point(SelectionStart, SelectionLength)
            Dim runs As New List(Of KeyValuePair(Of Integer, Font))
            Quiet = True
            For i = 0 To TextLength - 1
                [Select](i, 1)
                If runs.Count = 0 OrElse Not SelectionFont.Equals(runs(runs.Count - 1).Value) Then runs.Add(New KeyValuePair(Of Integer, Font)(i, SelectionFont))
            Next
            If runs.Count = 0 Then runs.Add(New KeyValuePair(Of Integer, Font)(0, If(SelectionFont, Font)))
            For k = 0 To runs.Count - 1
                Dim f = runs(k).Value
                [Select](runs(k).Key, If(k = runs.Count - 1, TextLength, runs(k + 1).Key) - runs(k).Key)
                SelectionFont = New Font(f.FontFamily, CSng(Math.Round(f.Size * CDbl([to]) / from, 3)), f.Style, f.Unit)
            Next
            ' Setting an alignment lays out all the lines anew.
            [Select](0, 0)
            SelectionAlignment = SelectionAlignment
            [Select](keep.X, keep.Y)
            Quiet = False
        End Sub

        Public Shadows Property Rtf As String
            Get
                Rescale(mZoom, 1)
                Dim r = MyBase.Rtf
                Rescale(1, mZoom)
                Return Wide(Aligned(r))
            End Get
            Set(ByVal value As String)
                MyBase.Rtf = value
            End Set
        End Property

        ' Puts \ql, \qc or \qr after \pard and each \par where the next paragraph's alignment changes, and
        ' leaves out the \par after the last line, which Mono reads back as one more line.
        Private Function Aligned(ByVal rtf As String) As String
            Dim starts = Alignments(), n = -1, last = HorizontalAlignment.Left
            Return System.Text.RegularExpressions.Regex.Replace(rtf, "\\\\|\\pard?(?![a-z])", Function(m)
                                                                                                If m.Value = "\\" OrElse (m.Value = "\pard" AndAlso n >= 0) Then Return m.Value
                                                                                                n += 1
                                                                                                If n = starts.Count Then Return ""
                                                                                                If n > starts.Count OrElse starts(n) = last Then Return m.Value
                                                                                                last = starts(n)
                                                                                                Return m.Value & If(last = HorizontalAlignment.Center, "\qc ", If(last = HorizontalAlignment.Right, "\qr ", "\ql "))
                                                                                            End Function)
        End Function

        ' Each paragraph's alignment, in order.
        Friend Function Alignments() As List(Of HorizontalAlignment)
            Dim keep = New Point(SelectionStart, SelectionLength), at = 0
            Alignments = New List(Of HorizontalAlignment)
            Quiet = True
            For Each line In Text.Split(ChrW(10))
                [Select](at, 0)
                Alignments.Add(SelectionAlignment)
                at += line.Length + 1
            Next
            [Select](keep.X, keep.Y)
            Quiet = False
        End Function

        ' Mono writes a character above U+00FF as \' and its hex code; each is written \uN? instead, in the text's order.
        Private Function Wide(ByVal rtf As String) As String
            Dim from = 0
            For Each c In Text.Where(Function(x) AscW(x) > 255)
                Dim code = "\'" & Hex(AscW(c)), i = rtf.IndexOf(code, from, StringComparison.Ordinal)
                If i < 0 Then Continue For
                Dim u = "\u" & (AscW(c) - If(AscW(c) > 32767, 65536, 0)) & "?"
                rtf = rtf.Remove(i, code.Length).Insert(i, u)
                from = i + u.Length
            Next
            Return rtf
        End Function
    End Class

    ''' <summary>
    ''' Only the page is given here, while TX Text Control's InputPosition also gives the line, the
    ''' column and the text position.
    ''' </summary>
    Public Class InputPosition
        Friend Sub New(ByVal page As Integer)
            Me.Page = page
        End Sub
        Public ReadOnly Property Page As Integer
    End Class

    ''' <summary>
    ''' This is an empty strip 20 pixels high: it draws no ruler and cannot change indents or tab
    ''' stops, unlike TX Text Control's ruler bar.
    ''' </summary>
    Public Class RulerBar
        Inherits Panel
        Public Sub New()
            Height = 20
        End Sub
    End Class

    ''' <summary>
    ''' This shows only "Page n of m" in its first item, while TX Text Control's status bar also
    ''' shows the line, the column and the zoom.
    ''' </summary>
    Public Class StatusBar
        Inherits StatusStrip
        Friend Sub SetText(ByVal text As String)
            If Items.Count = 0 Then Items.Add(text) Else Items(0).Text = text
        End Sub
    End Class

    ' Finds TrueType glyphs for PDFsharp where it has no font lookup of its own (Linux).
    Friend Class FontFiles
        Implements IFontResolver
        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo("sans")
        End Function
        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes(System.IO.Directory.GetFiles("/usr/share/fonts", "DejaVuSans.ttf", System.IO.SearchOption.AllDirectories)(0))
        End Function
    End Class

    ' The plain find and replace dialog of the editor.
    Friend Class FindDialog
        Inherits Form
        Private ReadOnly Box As RichTextBox
        Private ReadOnly Title As String
        Private ReadOnly txtFind As New TextBox With {.Width = 260}
        Private ReadOnly txtReplace As New TextBox With {.Width = 260}
        Private ReadOnly chkCase As New CheckBox With {.Text = "Match case", .AutoSize = True}

        Friend Sub New(ByVal box As RichTextBox, ByVal replace As Boolean)
            Me.Box = box
            Title = If(replace, "Replace", "Find")
            Text = Title
            ClientSize = New Size(380, If(replace, 120, 90))
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            ShowInTaskbar = False
            Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
            flow.Controls.Add(New Label With {.Text = "Find:", .Width = 90})
            flow.Controls.Add(txtFind)
            If replace Then
                flow.Controls.Add(New Label With {.Text = "Replace with:", .Width = 90})
                flow.Controls.Add(txtReplace)
            End If
            flow.Controls.Add(chkCase)
            AddButton(flow, "Find Next", Sub() FindNext())
            If replace Then
                AddButton(flow, "Replace", Sub()
                                               If Box.SelectionLength > 0 AndAlso String.Compare(Box.SelectedText, txtFind.Text, Not chkCase.Checked) = 0 Then Box.SelectedText = txtReplace.Text
                                               FindNext()
                                           End Sub)
                AddButton(flow, "Replace All", Sub()
                                                   Box.Select(0, 0)
                                                   Do While FindNext()
                                                       Box.SelectedText = txtReplace.Text
                                                   Loop
                                               End Sub)
            End If
            Controls.Add(flow)
        End Sub

        Private Sub AddButton(ByVal flow As FlowLayoutPanel, ByVal caption As String, ByVal action As Action)
            Dim b As New Button With {.Text = caption, .AutoSize = True}
            AddHandler b.Click, Sub() action()
            flow.Controls.Add(b)
        End Sub

        Private Function FindNext() As Boolean
            If txtFind.Text = "" Then Return False
            Dim at = Box.Find(txtFind.Text, Math.Min(Box.SelectionStart + Box.SelectionLength, Box.TextLength), If(chkCase.Checked, RichTextBoxFinds.MatchCase, RichTextBoxFinds.None))
            If at >= 0 Then Box.Select(at, txtFind.Text.Length)
            Text = If(at < 0, Title & ": not found", Title)
            Return at >= 0
        End Function
    End Class

End Namespace
