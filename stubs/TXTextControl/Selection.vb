' Stand-in for TX Text Control's Selection, ParagraphFormat and ListFormat: the selection of a RichTextBox
' (the editor's, or a header's or footer's). Lists are written as "• " or "1. " at the start of each paragraph.
Imports System.Text.RegularExpressions

Namespace TXTextControl

    Public Class Selection
        Private ReadOnly Box As RichTextBox

        Friend Sub New(ByVal box As RichTextBox)
            Me.Box = box
            ParagraphFormat = New ParagraphFormat(box)
            ListFormat = New ListFormat(box)
        End Sub

        Public ReadOnly Property ParagraphFormat As ParagraphFormat
        Public ReadOnly Property ListFormat As ListFormat

        ' Setting Start moves the caret there, with nothing selected.
        Public Property Start As Integer
            Get
                Return Box.SelectionStart
            End Get
            Set(ByVal value As Integer)
                Box.Select(value, 0)
            End Set
        End Property

        Public Property Length As Integer
            Get
                Return Box.SelectionLength
            End Get
            Set(ByVal value As Integer)
                Box.SelectionLength = value
            End Set
        End Property

        ' Text written over a selection stays selected; text written at the caret leaves the caret after it.
        Public Property Text As String
            Get
                Return Box.SelectedText
            End Get
            Set(ByVal value As String)
                Box.SelectedText = value
            End Set
        End Property

        ' Empty when the selection holds more than one font.
        Public Property FontName As String
            Get
                Return If(Box.SelectionFont Is Nothing, "", Box.SelectionFont.Name)
            End Get
            Set(ByVal value As String)
                Box.SelectionFont = New Font(value, CurrentFont.Size, CurrentFont.Style)
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return CurrentFont.Bold
            End Get
            Set(ByVal value As Boolean)
                SetStyle(FontStyle.Bold, value)
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Return CurrentFont.Italic
            End Get
            Set(ByVal value As Boolean)
                SetStyle(FontStyle.Italic, value)
            End Set
        End Property

        ''' <summary>
        ''' This stub reads back only None or Single, and any style other than None, WordUnderline
        ''' included, sets a plain single underline; TX Text Control keeps word underlining apart
        ''' from single underlining.
        ''' </summary>
        Public Property Underline As FontUnderlineStyle
            Get
                Return If(CurrentFont.Underline, FontUnderlineStyle.Single, FontUnderlineStyle.None)
            End Get
            Set(ByVal value As FontUnderlineStyle)
                SetStyle(FontStyle.Underline, value <> FontUnderlineStyle.None)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Box.SelectionColor
            End Get
            Set(ByVal value As Color)
                Box.SelectionColor = value
            End Set
        End Property

        Public Property TextBackColor As Color
            Get
                Return Box.SelectionBackColor
            End Get
            Set(ByVal value As Color)
                Box.SelectionBackColor = value
            End Set
        End Property

        Private ReadOnly Property CurrentFont As Font
            Get
                Return If(Box.SelectionFont, Box.Font)
            End Get
        End Property

        Private Sub SetStyle(ByVal style As FontStyle, ByVal turnOn As Boolean)
            Box.SelectionFont = New Font(CurrentFont, If(turnOn, CurrentFont.Style Or style, CurrentFont.Style And Not style))
        End Sub
    End Class

    Public Class ParagraphFormat
        Private ReadOnly Box As RichTextBox

        Friend Sub New(ByVal box As RichTextBox)
            Me.Box = box
        End Sub

        Public Property Alignment As HorizontalAlignment
            Get
                Return Box.SelectionAlignment
            End Get
            Set(ByVal value As HorizontalAlignment)
                Box.SelectionAlignment = value
            End Set
        End Property

        ' Tab stops in pixels, written "40, 80".
        Public Property TabPositions As String
            Get
                Return String.Join(", ", Box.SelectionTabs)
            End Get
            Set(ByVal value As String)
                Box.SelectionTabs = value.Split(","c).Where(Function(s) s.Trim() <> "").Select(Function(s) CInt(s)).ToArray()
            End Set
        End Property
    End Class

    Public Class ListFormat
        Private ReadOnly Box As RichTextBox
        Private Shared ReadOnly Mark As New Regex("\G(\u2022 |\d+\. )")

        Friend Sub New(ByVal box As RichTextBox)
            Me.Box = box
        End Sub

        ''' <summary>
        ''' The marks are ordinary characters in the text, so they can be selected, deleted, found
        ''' or copied like any other text, whereas TX Text Control's list formatting is a paragraph
        ''' attribute and adds no characters.
        ''' </summary>
        Public Property Type As ListType
            Get
                Dim m = Mark.Match(Box.Text, Paragraphs()(0))
                Return If(Not m.Success, ListType.None, If(m.Value.StartsWith(ChrW(&H2022)), ListType.Bullets, ListType.Decimal))
            End Get
            Set(ByVal value As ListType)
                Dim starts = Paragraphs()
                For k = starts.Count - 1 To 0 Step -1
                    Box.Select(starts(k), Mark.Match(Box.Text, starts(k)).Length)
                    Box.SelectedText = If(value = ListType.Bullets, ChrW(&H2022) & " ", If(value = ListType.Decimal, (k + 1) & ". ", ""))
                Next
                Box.Select(starts(0), 0)
            End Set
        End Property

        ' Where the paragraphs that the selection touches begin.
        Private Function Paragraphs() As List(Of Integer)
            Dim text = Box.Text, s = Box.SelectionStart
            Dim starts As New List(Of Integer) From {If(s = 0, 0, text.LastIndexOf(ChrW(10), s - 1) + 1)}
            For i = s To Math.Min(s + Box.SelectionLength, text.Length) - 1
                If text(i) = ChrW(10) Then starts.Add(i + 1)
            Next
            Return starts
        End Function
    End Class

End Namespace
