Imports System.ComponentModel
Imports System.IO
Imports TXTextControl

''' <summary>
''' The document editor (002): frmDocument's jobs, started from its ribbon items as a user does, with
''' the modal dialogs they open answered by a DialogDriver.
''' </summary>
Public Class DocumentEditorTests
    Implements IDisposable

    ''' <summary>frmDocument with its editor and ribbon items reachable from the tests.</summary>
    Private Class Document
        Inherits AlneLio.TigerDoc.frmDocument

        ''' <summary>
        ''' The main dictionary path is set in the constructor, before any spell check runs, using
        ''' the shared Folder of the test assembly.
        ''' </summary>
        Public Sub New()
            ' The word list is copied beside the tests, not beside the test runner.
            SpellCheck.MainDictFile = Path.Combine(Folder, "C1SP_AE.dct")
        End Sub

        Public ReadOnly Property Editor As TextControl
            Get
                Return TextControl
            End Get
        End Property

        Public Sub Click(ByVal itemName As String)
            ' Takes the first ribbon item with that name and calls PerformClick, which runs the
            ' same handler as a user's click.
            RibbonControl.Items.Find(Function(i) i.Name = itemName).PerformClick()
        End Sub

        ''' <summary>Clicks the Font Color group's caption button, as a user opens the colour popup.</summary>
        Public Function OpenColorPopup() As Control
            ' Walks the ribbon's controls breadth first: each dequeued control is tested, then its
            ' children are queued. If no caption matches, the queue empties and Dequeue throws
            ' InvalidOperationException.
            Dim controls As New Queue(Of Control)(RibbonControl.Controls.Cast(Of Control))
            Do
                Dim caption As Control = controls.Dequeue()
                ' The group caption is the control whose text equals rbpFontColor's and that has
                ' children. Its first child is clicked as the popup button, and ppcColor is
                ' returned as the popup it shows.
                If caption.Text = rbpFontColor.Text AndAlso caption.HasChildren Then
                    CType(caption.Controls(0), Button).PerformClick()
                    Return ppcColor
                End If
                For Each child As Control In caption.Controls
                    controls.Enqueue(child)
                Next
            Loop
        End Function
    End Class

    ''' <summary>
    ''' Shared so the Document constructor can read it while the instance field Doc is being built.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.GetDirectoryName(GetType(DocumentEditorTests).Assembly.Location)
    ''' <summary>
    ''' Each test gets its own instance, so each gets a new editor form, shown in the constructor
    ''' and disposed in Dispose.
    ''' </summary>
    Private ReadOnly Doc As New Document()

    Public Sub New()
        Doc.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Doc.Dispose()
    End Sub

    Private Sub SetText(ByVal text As String)
        ' Wraps the text in a minimal RTF document ending in one paragraph mark. Callers may pass
        ' RTF such as {\b ...} or \par inside it.
        Doc.SetDocumentText("{\rtf1\ansi " & text & "\par}")
    End Sub

    Private Function PlainText() As String
        PlainText = ""
        ' Save writes into its ByRef string argument, which is the function's return variable, so
        ' the editor's plain text becomes the result.
        Doc.Editor.Save(PlainText, StringStreamType.PlainText)
    End Function

    ''' <summary>Fills the named fields of a dialog and presses its OK button.</summary>
    Private Shared Function Fill(ByVal dialog As Form, ByVal ParamArray fields() As String) As DialogResult
        ' fields alternates name and value: fields(0) is a control name, fields(1) its value,
        ' fields(2) the next name, and so on.
        For i As Integer = 0 To fields.Length - 1 Step 2
            ' Find searches all nested controls and the first match is used. A name that matches
            ' nothing throws on the (0) index.
            Dim field As Control = dialog.Controls.Find(fields(i), True)(0)
            If TypeOf field Is NumericUpDown Then
                ' NumericUpDown takes a Decimal, so "2" becomes 2D. A ComboBox needs an item equal
                ' to the string. Any other control gets the value as its text.
                CType(field, NumericUpDown).Value = CDec(fields(i + 1))
            ElseIf TypeOf field Is ComboBox Then
                CType(field, ComboBox).SelectedItem = fields(i + 1)
            Else
                field.Text = fields(i + 1)
            End If
        Next
        ' The dialog's AcceptButton is pressed, then OK is returned for DialogDriver to set as the
        ' DialogResult. With no fields passed, Fill only presses OK.
        dialog.AcceptButton.PerformClick()
        Return DialogResult.OK
    End Function

#Region "Editing (issue 3)"

    <Fact>
    Public Sub RtfRoundTripKeepsTextAndBoldRun()
        SetText("plain {\b bold} end")
        ' Round trip: the text is read back as RTF, the editor is cleared, and that RTF is loaded
        ' again.
        Dim rtf As String = Doc.GetDocumentText()
        Doc.ClearText()
        Doc.SetDocumentText(rtf)

        Assert.Equal("plain bold end", PlainText().Trim())
        ' In "plain bold end", start 6 and length 4 select "bold", and start 0 and length 5 select
        ' "plain".
        Doc.Editor.Selection.Start = 6
        Doc.Editor.Selection.Length = 4
        Assert.True(Doc.Editor.Selection.Bold)
        Doc.Editor.Selection.Start = 0
        Doc.Editor.Selection.Length = 5
        Assert.False(Doc.Editor.Selection.Bold)
    End Sub

    <Fact>
    Public Sub BoldItemTogglesBoldOnTheSelection()
        SetText("Hello world")
        Doc.Editor.Selection.Start = 0
        Doc.Editor.Selection.Length = 5

        ' Two clicks on the same selection: the first must set bold, the second must clear it.
        Doc.Click("itmBold")
        Assert.True(Doc.Editor.Selection.Bold)
        Doc.Click("itmBold")
        Assert.False(Doc.Editor.Selection.Bold)
    End Sub

    <Fact>
    Public Sub SavedFileOpensWithTheSameText()
        Dim file As String = Path.Combine(Path.GetTempPath(), "tigerdoc-test.rtf")
        SetText("Saved {\b text}")
        ' FileSave runs with no DialogDriver, so with DocumentFileName set it must save without
        ' opening a window.
        Doc.FileHandler1.DocumentFileName = file
        Doc.FileHandler1.FileSave()
        Assert.False(Doc.FileHandler1.DocumentDirty)
        Doc.ClearText()

        ' The open dialog is answered with the file's path typed into its name box.
        Using New DialogDriver(Function(f)
                                   ' The open dialog's name box is taken as its first ComboBox
                                   ' with DropDown style. Fill with no fields then presses OK.
                                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                   Return Fill(f)
                               End Function)
            Doc.FileHandler1.FileOpen()
        End Using
        Assert.Equal("Saved text", PlainText().Trim())
        ' DocumentName is expected to be the file name without its folder.
        Assert.Equal("tigerdoc-test.rtf", Doc.FileHandler1.DocumentName)
    End Sub

#End Region

#Region "Document parts (issue 4)"

    <Fact>
    Public Sub SpellCheckReportsMisspeltWordAndChangesIt()
        SetText("This word is mispelled here.")
        Dim reported As String = ""
        Using New DialogDriver(Function(f)
                                   ' Any other window, such as a closing message, is simply
                                   ' answered OK.
                                   If f.Name <> "SpellDialog" Then Return DialogResult.OK
                                   ' txtChangeTo is read before being overwritten, because when
                                   ' the dialog opens it holds the flagged word, expected here to
                                   ' be "mispelled".
                                   reported = f.Controls.Find("txtChangeTo", True)(0).Text
                                   f.Controls.Find("txtChangeTo", True)(0).Text = "misspelled"
                                   CType(f.Controls.Find("btnChange", True)(0), Button).PerformClick()
                                   Return DialogResult.OK
                               End Function)
            Doc.Click("itmSpellCheck")
        End Using
        Assert.Equal("mispelled", reported)
        Assert.Equal("This word is misspelled here.", PlainText().Trim())
    End Sub

    <Fact>
    Public Sub PageNumbersGoIntoTheFooter()
        SetText("Some text")
        ' Name and value pairs for Fill: footer placement, Arabic numbers, and the texts set
        ' before and between the numbers. A one-page document then shows "Page 1 of 1".
        Using New DialogDriver(Function(f) Fill(f, "cboPlacement", "Footer", "cboNumberType", "Arabic", "txtFirstText", "Page ", "txtSecondText", "of"))
            Doc.Click("itmPageNumbers")
        End Using
        Dim footer As HeaderFooter = Doc.Editor.HeadersAndFooters.GetItem(HeaderFooterType.PrimaryFooter)
        Assert.Equal(1, footer.PageNumberFields.Count)
        Assert.Equal("Page 1 of 1", footer.Text)
        ' The header must stay empty, proving the numbers went only into the footer.
        Assert.Equal("", Doc.Editor.HeadersAndFooters.GetItem(HeaderFooterType.PrimaryHeader).Text)
    End Sub

    <Fact>
    Public Sub InsertedTableGrowsByARowBelow()
        SetText("Before the table")
        ' "Before the table" has 16 characters, so position 16 puts the table after the text.
        Doc.Editor.Selection.Start = 16
        Using New DialogDriver(Function(f) Fill(f, "numRows", "2", "numColumns", "3"))
            Doc.Click("itmTableInsert")
        End Using
        ' The same table object is read again after a row is added below, so its row count is
        ' expected to follow the change from 2 to 3.
        Dim table As Table = Doc.Editor.Tables.GetItem()
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal(3, table.Columns.Count)

        Doc.Click("itmTableRowBelow")
        Assert.Equal(3, table.Rows.Count)
    End Sub

    <Fact>
    Public Sub PdfExportWritesAPdfHoldingTheText()
        Dim file As String = Path.Combine(Path.GetTempPath(), "tigerdoc-test.pdf")
        ' Any old file is deleted first, so the checks read only this run's export.
        If System.IO.File.Exists(file) Then System.IO.File.Delete(file)
        SetText("Exported words")
        Using New DialogDriver(Function(f) Fill(f, "txtFileName", file))
            Doc.Click("itmPDF")
        End Using
        ' ASCII decoding is enough to find the "%PDF" header. The test also expects the words to
        ' be stored readably in the file.
        Dim content As String = System.Text.Encoding.ASCII.GetString(System.IO.File.ReadAllBytes(file))
        Assert.StartsWith("%PDF", content)
        Assert.Contains("Exported words", content)
    End Sub

#End Region

#Region "What is saved and reloaded (issues 12 and 13)"

    <Fact>
    Public Sub DescriptionPanelKeepsBoldLoadedBeforeItIsShown()
        ' The RTF is set before the panel is on a shown form. The test checks that the bold run
        ' survives the panel's creation.
        Using f As New Form(), panel As New TigerPM.uiDescription()
            panel.SetTextControlText("{\rtf1\ansi plain {\b bold} end\par}")
            f.Controls.Add(panel)
            f.Show()
            Assert.Contains("\b bold", panel.GetTextControlText())
        End Using
    End Sub

    <Fact>
    Public Sub CentredTextAndBulletComeBackFromSaveAndLoad()
        ' \par splits two paragraphs: "Title" starts at 0 and "Item" at 6, after 5 letters and the
        ' paragraph break.
        SetText("Title\par Item")
        Doc.Editor.Selection.Start = 0
        Doc.Click("itmAlignCenter")
        Doc.Editor.Selection.Start = 6
        Doc.Click("itmBullets")
        Dim rtf As String = Doc.GetDocumentText()
        Doc.ClearText()
        Doc.SetDocumentText(rtf)

        ' After the reload, the bullet appears in the plain text as U+2022 and a space before
        ' "Item", with a line feed between the paragraphs.
        Assert.Equal("Title" & vbLf & ChrW(&H2022) & " Item", PlainText().Trim())
        Doc.Editor.Selection.Start = 0
        Assert.Equal(HorizontalAlignment.Center, Doc.Editor.Selection.ParagraphFormat.Alignment)
        Doc.Editor.Selection.Start = 6
        Assert.Equal(HorizontalAlignment.Left, Doc.Editor.Selection.ParagraphFormat.Alignment)
    End Sub

    <Fact>
    Public Sub CancelAtTheSaveQuestionOpensNothing()
        ' Typing into the selection changes the document, so Open first asks whether to save it.
        Doc.Editor.Selection.Text = "Unsaved"
        Using driver As New DialogDriver(Function(f) DialogResult.Cancel)
            Doc.Click("itmOpen")
            ' Cancel on that question must stop the job: "Question" is the only window seen, and
            ' the text stays as it was.
            Assert.Equal({"Question"}, driver.Captions)
        End Using
        Assert.Equal("Unsaved", PlainText().Trim())
    End Sub

    <Fact>
    Public Sub ParagraphsAddedOrRemovedWhileSortedStayThatWayWhenTheSortIsRemoved()
        Dim list As New AlneLio.TigerDoc.ParagraphCollection()
        ' Sorting is reached through the IBindingList interface. RemoveSort first runs on an
        ' unsorted list.
        Dim sorted As IBindingList = list
        sorted.RemoveSort()
        ' Numbers 2, 1 and 0 make an ascending sort reverse the order in which first and second
        ' were added.
        Dim first As New Numbered With {.Number = 2}, second As New Numbered With {.Number = 1}, added As New Numbered With {.Number = 0}
        list.Add(first)
        list.Add(second)
        sorted.ApplySort(TypeDescriptor.GetProperties(GetType(Numbered))("Number"), ListSortDirection.Ascending)
        ' While the list is sorted, first is removed and added is appended. After RemoveSort, what
        ' remains must keep its insertion order: second, then added.
        list.Remove(first)
        list.Add(added)
        sorted.RemoveSort()
        Assert.Equal(New AlneLio.TigerDoc.Paragraph() {second, added}, list)
        list.Add(first)
        ' A descending sort followed by RemoveSort must bring back second, added, first, the order
        ' they were added in, not the sorted order.
        sorted.ApplySort(TypeDescriptor.GetProperties(GetType(Numbered))("Number"), ListSortDirection.Descending)
        sorted.RemoveSort()
        Assert.Equal(New AlneLio.TigerDoc.Paragraph() {second, added, first}, list)
    End Sub

    ''' <summary>
    ''' A Paragraph subclass with a sortable Number property, for the sort test above.
    ''' </summary>
    Private Class Numbered
        Inherits AlneLio.TigerDoc.Paragraph
        Public Property Number As Integer
    End Class

    <Fact>
    Public Sub ChangeAllChangesEachOccurrenceOnce()
        ' "wrold" occurs twice and "wrolds" itself contains "wrold", so changing any occurrence
        ' twice would show up as "wroldss".
        SetText("wrold is a long way from wrold")
        Using New DialogDriver(Function(f)
                                   If f.Name <> "SpellDialog" Then Return DialogResult.OK
                                   f.Controls.Find("txtChangeTo", True)(0).Text = "wrolds"
                                   CType(f.Controls.Find("btnChangeAll", True)(0), Button).PerformClick()
                                   Return DialogResult.OK
                               End Function)
            Doc.Click("itmSpellCheck")
        End Using
        Assert.Equal("wrolds is a long way from wrolds", PlainText().Trim())
    End Sub

    <Fact>
    Public Sub ColorPopupIsFreedWithTheEditor()
        ' Left to Mono's finalizer thread, the popup's swatches crashed the program at its end (issue 32).
        Dim popup As Control = Doc.OpenColorPopup()
        ' The popup must be open before Close, so its disposal can only come from closing the
        ' editor.
        Assert.True(popup.Visible)
        Doc.Close()
        Assert.True(popup.IsDisposed)
    End Sub

#End Region

End Class
