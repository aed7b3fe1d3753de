' Stand-in for TX Text Control's document objects: headers and footers, text and page number fields,
' links, images, text frames and tables. Each is kept as a plain object over a stretch of text of the
' editor (or of a header's or footer's strip), which follows the edits made around it.
Namespace TXTextControl

    Public Enum HeaderFooterType
        PrimaryHeader = 1
        PrimaryFooter = 2
        FirstHeader = 4
        FirstFooter = 8
        All = 15
    End Enum

    Public Enum NumberFormat
        Arabic
        SmallRoman
        LargeRoman
        Letters
        CapitalLetters
    End Enum

    Public Enum TableAddPosition
        Before
        After
    End Enum

    Public Enum ImageInsertionMode
        InsertInNewParagraph
    End Enum

    Public Enum TextFrameInsertionMode
        InsertInNewParagraph
    End Enum

    Public Enum ImageSaveMode
        Automatic
    End Enum

    ' The text of one RichTextBox and the parts placed in it.
    Friend Class Host
        Friend ReadOnly Tx As TextControl
        Friend ReadOnly Box As RichTextBox
        Friend ReadOnly Parts As New List(Of TextPart)
        Private Old As String = ""
        Private Quiet As Boolean

        Friend Sub New(ByVal tx As TextControl, ByVal box As RichTextBox)
            Me.Tx = tx
            Me.Box = box
            AddHandler box.TextChanged, AddressOf Track
        End Sub

        ' Moves and stretches the parts by the one stretch of text that changed. Text typed at the
        ' very start or end of a table goes into the table; text the parts write themselves does not.
        Private Sub Track(ByVal sender As Object, ByVal e As EventArgs)
            Dim t = Box.Text, p = 0, s = 0
            Do While p < t.Length AndAlso p < Old.Length AndAlso t(p) = Old(p)
                p += 1
            Loop
            Do While s < t.Length - p AndAlso s < Old.Length - p AndAlso t(t.Length - 1 - s) = Old(Old.Length - 1 - s)
                s += 1
            Loop
            Dim delta = t.Length - Old.Length
            For Each x In Parts
                Dim grow = TypeOf x Is Table AndAlso Not Quiet AndAlso Old.Length - s = p
                If x.At >= Old.Length - s AndAlso Not (grow AndAlso x.At = p) Then
                    x.At += delta
                ElseIf x.At + x.Span > p OrElse (grow AndAlso x.At + x.Span = p) Then
                    Dim last = Math.Max(p, x.At + x.Span + delta)
                    x.At = Math.Min(x.At, p)
                    x.Span = last - x.At
                End If
            Next
            Parts.RemoveAll(Function(x) x.Span <= 0 AndAlso Not TypeOf x Is TextField)
            Old = t
        End Sub

        ' Writes text at the selection as the parts' own, not as typing.
        Friend Sub Put(ByVal text As String)
            Quiet = True
            Box.SelectedText = text
            Quiet = False
        End Sub

        ' Writes the part's text at the selection.
        Friend Sub Insert(ByVal x As TextPart)
            x.Host = Me
            Dim text = x.Shown()
            x.At = Box.SelectionStart
            Put(text)
            x.Span = text.Length
            Parts.Add(x)
        End Sub

        Friend Sub Replace(ByVal x As TextPart, ByVal text As String)
            Parts.Remove(x)
            Box.Select(x.At, x.Span)
            Put(text)
            x.Span = text.Length
            Parts.Add(x)
        End Sub

        Friend Sub Reset()
            Parts.Clear()
            Old = Box.Text
        End Sub
    End Class

    Public MustInherit Class TextPart
        Friend Host As Host
        Friend At As Integer
        Friend Span As Integer
        Friend MustOverride Function Shown() As String
        Friend Overridable Function Prepare() As Boolean
            Return True
        End Function
    End Class

    Public Class PartCollection(Of T As TextPart)
        Implements IEnumerable(Of T)
        Friend ReadOnly Host As Host

        Friend Sub New(ByVal host As Host)
            Me.Host = host
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Host.Parts.OfType(Of T)().Count()
            End Get
        End Property

        ' Inserts the item at the input position; links are coloured blue and underlined, and the caret
        ' after them keeps the format that was there before.
        Public Function Add(ByVal item As T) As Boolean
            If Not item.Prepare() Then Return False
            Dim isLink = TypeOf item Is HypertextLink OrElse TypeOf item Is DocumentLink
            Dim oldColor = If(isLink, CaretColor(), Nothing), oldFont = If(isLink, CaretFont(), Nothing)
            Host.Insert(item)
            If isLink Then
                Host.Box.Select(item.At, item.Span)
                Host.Box.SelectionColor = Color.Blue
                Host.Box.SelectionFont = New Font(oldFont, FontStyle.Underline)
                Host.Box.Select(item.At + item.Span, 0)
                Host.Box.SelectionColor = oldColor
                Host.Box.SelectionFont = oldFont
            End If
            Return True
        End Function

        ' Mono's SelectionColor fails where a run has no colour of its own; the box's colour stands in there.
        Private Function CaretColor() As Color
            Try
                CaretColor = Host.Box.SelectionColor
            Catch ex As NullReferenceException
            End Try
            If CaretColor.IsEmpty Then CaretColor = Host.Box.ForeColor
        End Function

        ' Mono's SelectionFont fails the same way (seen at the end of the text); the box's font stands in.
        Private Function CaretFont() As Font
            Try
                CaretFont = Host.Box.SelectionFont
            Catch ex As NullReferenceException
            End Try
            If CaretFont Is Nothing Then CaretFont = Host.Box.Font
        End Function

        ' Inserts the item in a paragraph of its own, at textPosition or (-1) the input position.
        Public Function Add(ByVal item As T, ByVal alignment As HorizontalAlignment, ByVal textPosition As Integer, ByVal insertionMode As [Enum]) As Boolean
            If Not item.Prepare() Then Return False
            Dim box = Host.Box
            If textPosition >= 0 Then box.Select(textPosition, 0)
            If box.SelectionStart > 0 AndAlso box.Text(box.SelectionStart - 1) <> ChrW(10) Then Host.Put(vbLf)
            Add(item)
            Host.Put(vbLf)
            box.Select(item.At, 0)
            box.SelectionAlignment = alignment
            box.Select(item.At + item.Span + 1, 0)
            Return True
        End Function

        Friend Function AtInput() As T
            Dim at = Host.Box.SelectionStart
            Return Host.Parts.OfType(Of T)().LastOrDefault(Function(x) x.At <= at AndAlso at <= x.At + x.Span)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return Host.Parts.OfType(Of T)().OrderBy(Function(x) x.At).ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

#Region "Fields and links"
    Public Class TextField
        Inherits TextPart
        Private mText As String

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(ByVal text As String)
            mText = text
        End Sub

        ' Setting the text rewrites it where the field stands.
        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
                If Host IsNot Nothing Then Host.Replace(Me, value)
            End Set
        End Property

        ' One-based, as the position of a character.
        Public ReadOnly Property Start As Integer
            Get
                Return At + 1
            End Get
        End Property

        Public ReadOnly Property Length As Integer
            Get
                Return Span
            End Get
        End Property

        Public Sub ScrollTo()
            If Host Is Nothing Then Return
            Host.Box.Select(At, 0)
            Host.Box.ScrollToCaret()
            Host.Box.Focus()
        End Sub

        Friend Overrides Function Shown() As String
            Return mText
        End Function
    End Class

    Public Class HypertextLink
        Inherits TextField
        Public Sub New(ByVal text As String, ByVal target As String)
            MyBase.New(text)
            Me.Target = target
        End Sub
        Public Property Target As String
    End Class

    ' A place in the text that document links lead to.
    Public Class DocumentTarget
        Inherits TextField
        Public Sub New(ByVal targetName As String)
            Me.TargetName = targetName
        End Sub
        Public Property TargetName As String
    End Class

    Public Class DocumentLink
        Inherits TextField
        Public Sub New(ByVal text As String, ByVal target As DocumentTarget)
            MyBase.New(text)
            DocumentTarget = target
        End Sub
        Public Property DocumentTarget As DocumentTarget
    End Class

    Public Class DocumentLinkEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal link As DocumentLink)
            DocumentLink = link
        End Sub
        Public ReadOnly Property DocumentLink As DocumentLink
    End Class

    ' Shows the number of the page at the input position (of each page when printed).
    Public Class PageNumberField
        Inherits TextPart
        Public Sub New(ByVal startNumber As Integer, ByVal numberFormat As NumberFormat)
            Me.StartNumber = startNumber
            Me.NumberFormat = numberFormat
        End Sub
        Public Property StartNumber As Integer
        Public Property NumberFormat As NumberFormat

        Friend Overrides Function Shown() As String
            Return Format(Host.Tx.InputPosition.Page)
        End Function

        Friend Function Format(ByVal page As Integer) As String
            Dim n = page - 1 + StartNumber
            Select Case NumberFormat
                Case NumberFormat.SmallRoman : Return Roman(n).ToLower()
                Case NumberFormat.LargeRoman : Return Roman(n)
                Case NumberFormat.Letters : Return New String(ChrW(97 + (n - 1) Mod 26), (n - 1) \ 26 + 1)
                Case NumberFormat.CapitalLetters : Return New String(ChrW(65 + (n - 1) Mod 26), (n - 1) \ 26 + 1)
                Case Else : Return n.ToString()
            End Select
        End Function

        Private Shared Function Roman(ByVal n As Integer) As String
            Dim values = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
            Dim names = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}
            Roman = ""
            For i = 0 To 12
                Do While n >= values(i)
                    Roman &= names(i)
                    n -= values(i)
                Loop
            Next
        End Function
    End Class
#End Region

#Region "Headers and footers"
    Public Class HeaderFooterCollection
        Implements IEnumerable
        Private ReadOnly Tx As TextControl
        Friend ReadOnly Items As New List(Of HeaderFooter)

        Friend Sub New(ByVal tx As TextControl)
            Me.Tx = tx
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ' Adds each header or footer the type names that is not there yet.
        Public Function Add(ByVal type As HeaderFooterType) As Boolean
            For Each one In {HeaderFooterType.PrimaryHeader, HeaderFooterType.PrimaryFooter, HeaderFooterType.FirstHeader, HeaderFooterType.FirstFooter}
                If (type And one) <> 0 AndAlso GetItem(one) Is Nothing Then Items.Add(New HeaderFooter(Tx, one))
            Next
            Return True
        End Function

        Public Function GetItem(ByVal type As HeaderFooterType) As HeaderFooter
            Return Items.Find(Function(h) h.Type = type)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    ' Shown as a one-line strip above (header) or below (footer) the text, in page view.
    Public Class HeaderFooter
        Friend ReadOnly Host As Host
        Friend ReadOnly Box As New RichTextBox With {.Height = 24, .BorderStyle = BorderStyle.FixedSingle, .BackColor = Color.WhiteSmoke, .Visible = False}

        Friend Sub New(ByVal tx As TextControl, ByVal type As HeaderFooterType)
            Me.Type = type
            Box.Dock = If(IsHeader, DockStyle.Top, DockStyle.Bottom)
            Host = New Host(tx, Box)
            Selection = New Selection(Box)
            PageNumberFields = New PartCollection(Of PageNumberField)(Host)
            TextFields = New PartCollection(Of TextField)(Host)
            tx.Controls.Add(Box)
            AddHandler Box.TextChanged, Sub() tx.UpdateStrips()
        End Sub

        Public ReadOnly Property Type As HeaderFooterType
        Public ReadOnly Property Selection As Selection
        Public ReadOnly Property PageNumberFields As PartCollection(Of PageNumberField)
        Public ReadOnly Property TextFields As PartCollection(Of TextField)

        ' The text as the strip shows it, fields included.
        Public ReadOnly Property Text As String
            Get
                Return Box.Text
            End Get
        End Property

        Friend ReadOnly Property IsHeader As Boolean
            Get
                Return (Type And (HeaderFooterType.PrimaryHeader Or HeaderFooterType.FirstHeader)) <> 0
            End Get
        End Property

        Public Sub Activate()
            Host.Tx.Active = Me
            Host.Tx.UpdateStrips()
            Box.Focus()
        End Sub

        Public Sub Deactivate()
            Host.Tx.Active = Nothing
            Host.Tx.UpdateStrips()
        End Sub

        ' The text on a given page, its page numbers counted for that page.
        Friend Function TextFor(ByVal page As Integer) As String
            Dim t = Box.Text
            For Each p In PageNumberFields.OrderByDescending(Function(x) x.At)
                t = t.Remove(p.At, p.Span).Insert(p.At, p.Format(page))
            Next
            Return t
        End Function
    End Class
#End Region

#Region "Images and text frames"
    ' Shown as "[Image: name]"; with no file name, adding it asks for the file.
    Public Class Image
        Inherits TextPart
        Private loaded As String
        Private mPicture As System.Drawing.Image

        Public Sub New()
        End Sub
        Public Sub New(ByVal fileName As String)
            Me.FileName = fileName
        End Sub
        Public Property FileName As String = ""
        Public Property SaveMode As ImageSaveMode

        Friend Overrides Function Prepare() As Boolean
            If FileName = "" Then
                Using dlg As New OpenFileDialog With {.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.wmf|All files|*.*"}
                    If dlg.ShowDialog() <> DialogResult.OK Then Return False
                    FileName = dlg.FileName
                End Using
            End If
            Return True
        End Function

        Friend Overrides Function Shown() As String
            Return "[Image: " & System.IO.Path.GetFileName(FileName) & "]"
        End Function

        ' The picture in the file, read once for each file name; Nothing when the file holds none.
        Friend Function Picture() As System.Drawing.Image
            If loaded <> FileName Then
                loaded = FileName
                mPicture = Nothing
                Try
                    mPicture = System.Drawing.Image.FromFile(FileName)
                Catch ex As Exception
                End Try
            End If
            Return mPicture
        End Function
    End Class

    ' Shown as "[Text frame W x H: text]".
    Public Class TextFrame
        Inherits TextPart
        Public Sub New(ByVal size As Size)
            Me.Size = size
        End Sub
        Public Property Size As Size
        Public Property Text As String = ""

        Friend Overrides Function Shown() As String
            Return "[Text frame " & Size.Width & " x " & Size.Height & If(Text = "", "", ": " & Text) & "]"
        End Function
    End Class
#End Region

#Region "Tables"
    Public Class TableCollection
        Inherits PartCollection(Of Table)
        Private mGridLines As Boolean = True

        Friend Sub New(ByVal host As Host)
            MyBase.New(host)
        End Sub

        ' Grid lines show the cells parted by " | ", else by tabs.
        Public Property GridLines As Boolean
            Get
                Return mGridLines
            End Get
            Set(ByVal value As Boolean)
                For Each t In Me
                    t.Read()
                Next
                mGridLines = value
                For Each t In Me
                    t.Sep = Sep
                    Host.Replace(t, t.Shown())
                Next
            End Set
        End Property

        Friend ReadOnly Property Sep As String
            Get
                Return If(mGridLines, " | ", vbTab)
            End Get
        End Property

        ' Inserts an empty table in a paragraph of its own and puts the input position in its first cell.
        Public Overloads Function Add(ByVal rows As Integer, ByVal columns As Integer) As Boolean
            Dim t As New Table(Me, rows, columns)
            Add(t, HorizontalAlignment.Left, -1, Nothing)
            Host.Box.Select(t.At, 0)
            Return True
        End Function

        ' The table at the input position, or Nothing.
        Public Function GetItem() As Table
            Return AtInput()
        End Function

        Public Sub Remove()
            Dim t = GetItem()
            If t IsNot Nothing Then t.Delete()
        End Sub
    End Class

    ' Shown as one line of text per row, the cells parted by the collection's separator.
    Public Class Table
        Inherits TextPart
        Friend Grid As New List(Of List(Of String))
        Friend Sep As String
        Private ReadOnly Owner As TableCollection

        Friend Sub New(ByVal owner As TableCollection, ByVal rows As Integer, ByVal columns As Integer)
            Me.Owner = owner
            Sep = owner.Sep
            For r = 1 To rows
                Grid.Add(Enumerable.Repeat("", columns).ToList())
            Next
            Me.Rows = New TableItems(Me, 0)
            Me.Columns = New TableItems(Me, 1)
            Cells = New TableItems(Me, 2)
        End Sub

        Public ReadOnly Property Rows As TableItems
        Public ReadOnly Property Columns As TableItems
        Public ReadOnly Property Cells As TableItems

        Friend Overrides Function Shown() As String
            Return String.Join(vbLf, Grid.Select(Function(r) String.Join(Sep, r)))
        End Function

        ' Takes the cells back from the text, with what was typed into them.
        Friend Sub Read()
            Grid = Host.Box.Text.Substring(At, Span).Split(ChrW(10)).Select(Function(l) l.Split({Sep}, StringSplitOptions.None).ToList()).ToList()
            Dim width = Grid.Max(Function(r) r.Count)
            For Each r In Grid
                Do While r.Count < width
                    r.Add("")
                Loop
            Next
        End Sub

        ' Shows the changed cells and puts the input position in cell (row, col), counted from 0.
        Friend Sub Write(ByVal row As Integer, ByVal col As Integer)
            If Grid.Count = 0 OrElse Grid(0).Count = 0 Then
                Delete()
                Return
            End If
            Host.Replace(Me, Shown())
            row = Math.Min(row, Grid.Count - 1)
            Host.Box.Select(Offset(row, Math.Min(col, Grid(row).Count - 1)), 0)
        End Sub

        ' The cell at a text position: X the column, Y the row, counted from 0.
        Friend Function Here(ByVal position As Integer) As Point
            Dim before = Host.Box.Text.Substring(At, Math.Max(0, Math.Min(position - At, Span)))
            Dim line = before.Substring(before.LastIndexOf(ChrW(10)) + 1)
            Return New Point((line.Length - line.Replace(Sep, "").Length) \ Sep.Length, before.Length - before.Replace(vbLf, "").Length)
        End Function

        Friend Function Here() As Point
            Return Here(Host.Box.SelectionStart)
        End Function

        Friend Function Offset(ByVal row As Integer, ByVal col As Integer) As Integer
            Offset = At
            For r = 0 To row - 1
                Offset += String.Join(Sep, Grid(r)).Length + 1
            Next
            For c = 0 To col - 1
                Offset += Grid(row)(c).Length + Sep.Length
            Next
        End Function

        Public Sub [Select]()
            Host.Box.Select(At, Span)
        End Sub

        ' Parts the table above (Before) or below (After) the row at the input position.
        Public Sub Split(ByVal position As TableAddPosition)
            Read()
            Dim r = Here().Y + If(position = TableAddPosition.After, 1, 0)
            If r <= 0 OrElse r >= Grid.Count Then Return
            Dim rest As New Table(Owner, 0, 0)
            rest.Grid = Grid.GetRange(r, Grid.Count - r)
            Grid.RemoveRange(r, Grid.Count - r)
            Host.Replace(Me, Shown())
            Host.Put(vbLf & vbLf)
            Host.Insert(rest)
        End Sub

        Friend Sub Delete()
            Host.Parts.Remove(Me)
            Dim ending = At + Span < Host.Box.TextLength AndAlso Host.Box.Text(At + Span) = ChrW(10)
            Host.Box.Select(At, Span + If(ending, 1, 0))
            Host.Put("")
        End Sub
    End Class

    ' The rows (kind 0), columns (1) or cells (2) of a table.
    Public Class TableItems
        Private ReadOnly T As Table
        Private ReadOnly Kind As Integer

        Friend Sub New(ByVal table As Table, ByVal kind As Integer)
            T = table
            Me.Kind = kind
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                T.Read()
                Return If(Kind = 0, T.Grid.Count, If(Kind = 1, T.Grid(0).Count, T.Grid.Count * T.Grid(0).Count))
            End Get
        End Property

        ' Adds empty rows or columns before or after the one at the input position.
        Public Sub Add(ByVal position As TableAddPosition, Optional ByVal count As Integer = 1)
            T.Read()
            Dim h = T.Here(), after = If(position = TableAddPosition.After, 1, 0)
            For i = 1 To count
                If Kind = 0 Then
                    T.Grid.Insert(h.Y + after, Enumerable.Repeat("", T.Grid(0).Count).ToList())
                Else
                    For Each r In T.Grid
                        r.Insert(h.X + after, "")
                    Next
                End If
            Next
            T.Write(If(Kind = 0, h.Y + after, h.Y), If(Kind = 0, h.X, h.X + after))
        End Sub

        ' Removes the rows the selection touches, or the column at the input position.
        Public Sub Remove()
            T.Read()
            Dim h = T.Here()
            If Kind = 0 Then
                T.Grid.RemoveRange(h.Y, T.Here(T.Host.Box.SelectionStart + T.Host.Box.SelectionLength).Y - h.Y + 1)
            Else
                For Each r In T.Grid
                    r.RemoveAt(h.X)
                Next
            End If
            T.Write(h.Y, h.X)
        End Sub

        ' The cell (or, for rows, the row) at the input position.
        Public Function GetItem() As TableCell
            Dim h = T.Here()
            Return New TableCell(T, h.Y + 1, If(Kind = 0, 0, h.X + 1))
        End Function

        Public Overrides Function ToString() As String
            Return Count.ToString()
        End Function
    End Class

    ' A cell, counted from 1; column 0 stands for the whole row.
    Public Class TableCell
        Private ReadOnly T As Table

        Friend Sub New(ByVal table As Table, ByVal row As Integer, ByVal column As Integer)
            T = table
            Me.Row = row
            Me.Column = column
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub [Select]()
            T.Read()
            If Column = 0 Then
                T.Host.Box.Select(T.Offset(Row - 1, 0), String.Join(T.Sep, T.Grid(Row - 1)).Length)
            Else
                T.Host.Box.Select(T.Offset(Row - 1, Column - 1), T.Grid(Row - 1)(Column - 1).Length)
            End If
        End Sub
    End Class
#End Region

End Namespace
