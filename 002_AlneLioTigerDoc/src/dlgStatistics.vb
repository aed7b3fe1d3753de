Imports TXTextControl

''' <summary>
''' Shows the word, character, paragraph and page counts of the document.
''' </summary>
Public Class dlgStatistics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The counts are taken once, from a plain-text save of the control. The dialog does not follow
    ''' later edits.
    ''' </summary>
    Public Sub New(ByVal tx As TXTextControl.TextControl)
        InitializeComponent()

        Dim text As String = ""
        tx.Save(text, StringStreamType.PlainText)
        ' Removing CR turns CRLF line ends into single LF separators. A paragraph is any line with
        ' non-blank text, so empty lines between paragraphs are not counted.
        text = text.Replace(ControlChars.Cr, "")
        Dim paragraphs As Integer = 0
        For Each line As String In text.Split(ControlChars.Lf)
            If line.Trim() <> "" Then
                paragraphs += 1
            End If
        Next
        ' Words are runs between spaces, tabs, line feeds and form feeds. For example, "a  b" LF
        ' "c" gives 3, because RemoveEmptyEntries drops the gap from the double space.
        lblWordsValue.Text = CStr(text.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Lf, ControlChars.FormFeed}, StringSplitOptions.RemoveEmptyEntries).Length)
        ' Spaces and tabs count as characters but line breaks do not. For example, "ab c" LF "d"
        ' gives 5.
        lblCharactersValue.Text = CStr(text.Replace(ControlChars.Lf, "").Length)
        lblParagraphsValue.Text = CStr(paragraphs)
        ' The page count comes from the control's layout, not from the text.
        lblPagesValue.Text = CStr(tx.Pages)
    End Sub

    Private Sub InitializeComponent()
        Me.lblWords = New System.Windows.Forms.Label
        Me.lblWordsValue = New System.Windows.Forms.Label
        Me.lblCharacters = New System.Windows.Forms.Label
        Me.lblCharactersValue = New System.Windows.Forms.Label
        Me.lblParagraphs = New System.Windows.Forms.Label
        Me.lblParagraphsValue = New System.Windows.Forms.Label
        Me.lblPages = New System.Windows.Forms.Label
        Me.lblPagesValue = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblWords
        '
        Me.lblWords.Location = New System.Drawing.Point(12, 12)
        Me.lblWords.Name = "lblWords"
        Me.lblWords.Size = New System.Drawing.Size(120, 18)
        Me.lblWords.TabIndex = 0
        Me.lblWords.Text = "Words:"
        '
        'lblWordsValue
        '
        Me.lblWordsValue.Location = New System.Drawing.Point(138, 12)
        Me.lblWordsValue.Name = "lblWordsValue"
        Me.lblWordsValue.Size = New System.Drawing.Size(80, 18)
        Me.lblWordsValue.TabIndex = 1
        Me.lblWordsValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCharacters
        '
        Me.lblCharacters.Location = New System.Drawing.Point(12, 36)
        Me.lblCharacters.Name = "lblCharacters"
        Me.lblCharacters.Size = New System.Drawing.Size(120, 18)
        Me.lblCharacters.TabIndex = 2
        Me.lblCharacters.Text = "Characters:"
        '
        'lblCharactersValue
        '
        Me.lblCharactersValue.Location = New System.Drawing.Point(138, 36)
        Me.lblCharactersValue.Name = "lblCharactersValue"
        Me.lblCharactersValue.Size = New System.Drawing.Size(80, 18)
        Me.lblCharactersValue.TabIndex = 3
        Me.lblCharactersValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblParagraphs
        '
        Me.lblParagraphs.Location = New System.Drawing.Point(12, 60)
        Me.lblParagraphs.Name = "lblParagraphs"
        Me.lblParagraphs.Size = New System.Drawing.Size(120, 18)
        Me.lblParagraphs.TabIndex = 4
        Me.lblParagraphs.Text = "Paragraphs:"
        '
        'lblParagraphsValue
        '
        Me.lblParagraphsValue.Location = New System.Drawing.Point(138, 60)
        Me.lblParagraphsValue.Name = "lblParagraphsValue"
        Me.lblParagraphsValue.Size = New System.Drawing.Size(80, 18)
        Me.lblParagraphsValue.TabIndex = 5
        Me.lblParagraphsValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPages
        '
        Me.lblPages.Location = New System.Drawing.Point(12, 84)
        Me.lblPages.Name = "lblPages"
        Me.lblPages.Size = New System.Drawing.Size(120, 18)
        Me.lblPages.TabIndex = 6
        Me.lblPages.Text = "Pages:"
        '
        'lblPagesValue
        '
        Me.lblPagesValue.Location = New System.Drawing.Point(138, 84)
        Me.lblPagesValue.Name = "lblPagesValue"
        Me.lblPagesValue.Size = New System.Drawing.Size(80, 18)
        Me.lblPagesValue.TabIndex = 7
        Me.lblPagesValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(143, 114)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'dlgStatistics
        '
        Me.AcceptButton = Me.btnClose
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(230, 149)
        Me.Controls.Add(Me.lblWords)
        Me.Controls.Add(Me.lblWordsValue)
        Me.Controls.Add(Me.lblCharacters)
        Me.Controls.Add(Me.lblCharactersValue)
        Me.Controls.Add(Me.lblParagraphs)
        Me.Controls.Add(Me.lblParagraphsValue)
        Me.Controls.Add(Me.lblPages)
        Me.Controls.Add(Me.lblPagesValue)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStatistics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Statistics"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblWords As System.Windows.Forms.Label
    Friend WithEvents lblWordsValue As System.Windows.Forms.Label
    Friend WithEvents lblCharacters As System.Windows.Forms.Label
    Friend WithEvents lblCharactersValue As System.Windows.Forms.Label
    Friend WithEvents lblParagraphs As System.Windows.Forms.Label
    Friend WithEvents lblParagraphsValue As System.Windows.Forms.Label
    Friend WithEvents lblPages As System.Windows.Forms.Label
    Friend WithEvents lblPagesValue As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
