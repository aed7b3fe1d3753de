' Hosts one rich-text document in a ribbon form: a TX Text Control editor does the editing, and
' ribbon buttons, galleries and dialogs call straight into it. Loading, saving, deleting and PDF
' export go through FileHandler1, which receives the editor at the end of InitForm, and the form
' caption doubles as the document name. Font and colour galleries are filled once at start-up, and
' the CurrentFontItem and CurrentColorItem properties keep at most one checked item in each.
' InsertPageNumber places a page-count TextField (CurrentPage) that TextControl_Changed keeps in
' step with the editor and that triggers RefreshTOC when the count moves. Spell checking hands a
' plain-text copy of the document to the C1 spell checker, whose events then select and replace
' words back in the editor.
Imports TXTextControl

Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo

Public Class frmDocument
    ''' <summary>
    ''' The form's only route to file operations; InitForm hands it this form's editor as its last
    ''' step, so nothing may call into it before the constructor has finished.
    ''' </summary>
    Public FileHandler1 As New FileHandler

    ''' <summary>
    ''' The document name is the form caption itself, so setting it retitles the window and reading
    ''' it returns whatever the caption currently shows.
    ''' </summary>
    Public Property DocumentName() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' InitForm needs the designer controls, so it runs after InitializeComponent; the spell
    ''' checker and thesaurus then take their dictionary files from the application's startup
    ''' folder, so those files must sit beside the executable.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitForm()

        SpellCheck.MainDictFile = Application.StartupPath & "\C1SP_AE.dct"
        Thesaurus.MainThesFile = Application.StartupPath & "\c1th_ae.the"

    End Sub
    ''' <summary>
    ''' Runs once from the constructor: attaches the rulers and status bar, fills the galleries,
    ''' builds the colour popup, opens the first ribbon page in page view, focuses the editor and
    ''' only then gives FileHandler1 the editor.
    ''' </summary>
    Private Sub InitForm()
        ' Creates the editor's window before the rulers, status bar and view settings are applied
        ' to it.
        Me.TextControl.CreateControl()
        TextControl.RulerBar = Me.RulerBar1
        TextControl.VerticalRulerBar = Me.RulerBar2
        TextControl.StatusBar = Me.StatusBar1

        InitColorGallery()
        InitFontGallery()
        CreateColorPopup(Me.ppcColor)

        Me.Ribbon.SelectedPage = Ribbon.Pages(0)
        TextControl.ViewMode = ViewMode.PageView
        TextControl.Focus()

        FileHandler1.TextControl = TextControl

    End Sub

#Region "DocumentManipulators"

    ''' <summary>
    ''' Replaces the whole editor content with the given RTF string; an empty string is ignored, so
    ''' the current content stays as it is.
    ''' </summary>
    Public Sub SetDocumentText(ByVal text As String)
        If text <> "" Then
            TextControl.Load(text, StringStreamType.RichTextFormat)
        End If
    End Sub
    ''' <summary>
    ''' The editor writes the complete document as RTF into the local string passed to Save, and
    ''' that string is returned unchanged.
    ''' </summary>
    Public Function GetDocumentText() As String
        Dim documentText As String
        TextControl.Save(documentText, StringStreamType.RichTextFormat)
        Return documentText
    End Function
    ''' <summary>
    ''' Same as GetDocumentText but the RTF comes back as a byte array, which pairs with
    ''' SetDocumentBytes for round trips.
    ''' </summary>
    Public Function GetDocumentBytes() As Byte()
        Dim documentBytes As Byte()
        TextControl.Save(documentBytes, BinaryStreamType.RichTextFormat)
        Return documentBytes
    End Function
    ''' <summary>
    ''' A zero-length array is ignored and leaves the current content in place; any other array is
    ''' loaded as RTF and replaces the document.
    ''' </summary>
    Public Sub SetDocumentBytes(ByVal bytes As Byte())
        If bytes.Length > 0 Then
            TextControl.Load(bytes, BinaryStreamType.RichTextFormat)
        End If
    End Sub
    Public Sub ClearText()
        TextControl.Clear()
    End Sub
#End Region

#Region "ColorFonts"

    ''' <summary>
    ''' Built once by CreateColorPopup around ppcColor; SetFontColor and SetFontBackgroundColor both
    ''' write the chosen colour into its ResultColor before applying it.
    ''' </summary>
    Private colorPopup As ColorPopup

    Private Sub CreateColorPopup(ByVal container As PopupControlContainer)
        colorPopup = New ColorPopup(container, Me)
    End Sub
    ''' <summary>
    ''' Renders a preview bitmap with "Aa" centred on white in the given font; InitFont asks for 32
    ''' by 28 pixels at size 12. Any failure, such as a font that cannot be created, is swallowed
    ''' and the bitmap is returned as far as it got, so a failing font yields an undrawn image
    ''' rather than an exception.
    ''' </summary>
    Private Function GetFontImage(ByVal width As Integer, ByVal height As Integer, ByVal fontName As String, ByVal fontSize As Integer) As System.Drawing.Image
        Dim rect As RectangleF = New RectangleF(0, 0, width, height)
        Dim image As System.Drawing.Image = New Bitmap(width, height)
        Try
            Using font As Font = New Font(fontName, fontSize)
                Dim graphics As Graphics = Graphics.FromImage(image)
                graphics.FillRectangle(Brushes.White, rect)
                Using format As StringFormat = New StringFormat()
                    format.Alignment = StringAlignment.Center
                    format.LineAlignment = StringAlignment.Center
                    graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                    graphics.DrawString("Aa", font, Brushes.Black, rect, format)
                    graphics.Dispose()
                End Using
            End Using
        Catch
        End Try
        Return image
    End Function
    ''' <summary>
    ''' Builds one GalleryItem per installed font family and adds that same item object to both the
    ''' drop-down and the ribbon gallery. Caption, description and hint are the family name, and Tag
    ''' holds a 9-point Font that gddFont_Gallery_CustomDrawItemText uses to draw the caption in its
    ''' own face.
    ''' </summary>
    Private Sub InitFont(ByVal groupDropDown As GalleryItemGroup, ByVal itemGroup As GalleryItemGroup)
        For i As Integer = 0 To FontFamily.Families.Length - 1
            Dim fontName As String = FontFamily.Families(i).Name
            Dim item As New GalleryItem()
            item.Caption = fontName
            item.Image = GetFontImage(32, 28, fontName, 12)
            item.HoverImage = item.Image
            item.Description = fontName
            item.Hint = fontName
            ' If the 9-point font cannot be created for a family, Continue For skips the Add
            ' calls, so that family appears in neither gallery.
            Try
                item.Tag = New Font(fontName, 9)
                ' For a symbol font the tag font is disposed and replaced by the DevExpress
                ' default family at 9 points, so its caption is drawn in ordinary letters and its
                ' description gains the " (Symbol Font)" suffix.
                If ControlUtils.IsSymbolFont(CType(item.Tag, Font)) Then
                    CType(item.Tag, Font).Dispose()
                    item.Tag = New Font(DevExpress.Utils.AppearanceObject.DefaultFont.FontFamily, 9)
                    item.Description += " (Symbol Font)"
                End If
            Catch
                Continue For
            End Try
            groupDropDown.Items.Add(item)
            itemGroup.Items.Add(item)
        Next
    End Sub
    Private Sub InitFontGallery()
        InitFont(Me.gddFont.Gallery.Groups(0), Me.rgbiFont.Gallery.Groups(0))
    End Sub
    ''' <summary>
    ''' Applies the family name to the current selection and, when an item is given, makes it the
    ''' checked font item, which also scrolls both galleries to it; with no editor nothing changes.
    ''' </summary>
    Private Sub SetFont(ByVal fontName As String, ByVal item As GalleryItem)
        If TextControl Is Nothing Then
            Return
        End If
        TextControl.Selection.FontName = fontName
        If (Not item Is Nothing) Then
            Me.CurrentFontItem = item
        End If
    End Sub
    ''' <summary>
    ''' Both font galleries pass the clicked item's caption, which InitFont set to the family name,
    ''' so caption and font name must stay identical.
    ''' </summary>
    Private Sub gddFont_Gallery_ItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles gddFont.GalleryItemClick
        Me.SetFont(e.Item.Caption, e.Item)
    End Sub
    Private Sub rgbiFont_Gallery_ItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles rgbiFont.GalleryItemClick
        Me.SetFont(e.Item.Caption, e.Item)
    End Sub
    ''' <summary>
    ''' Draws the description with the normal appearance, then the caption with a cloned appearance
    ''' whose font is the item's Tag; cloning keeps the shared appearance untouched, and Handled =
    ''' True stops the gallery from drawing its default text over it.
    ''' </summary>
    Private Sub gddFont_Gallery_CustomDrawItemText(ByVal sender As Object, ByVal e As GalleryItemCustomDrawEventArgs) Handles gddFont.GalleryCustomDrawItemText
        Dim viewinfo As GalleryItemViewInfo = TryCast(e.ItemInfo, GalleryItemViewInfo)
        viewinfo.PaintAppearance.ItemDescription.DrawString(e.Cache, e.Item.Description, viewinfo.DescriptionBounds)
        Dim itemCaptionAppearance As AppearanceObject = TryCast(viewinfo.PaintAppearance.ItemCaption.Clone(), AppearanceObject)
        itemCaptionAppearance.Font = CType(e.Item.Tag, Font)
        Dim rectF As RectangleF = New RectangleF(viewinfo.CaptionBounds.X, viewinfo.CaptionBounds.Y, viewinfo.CaptionBounds.Width, viewinfo.CaptionBounds.Height)
        e.Cache.Graphics.DrawString(e.Item.Caption, itemCaptionAppearance.Font, itemCaptionAppearance.GetForeBrush(e.Cache), rectF)
        e.Handled = True
    End Sub
    ''' <summary>
    ''' The caption button of the font group opens the editor's own font dialog for the selection.
    ''' </summary>
    Private Sub rbpFont_CaptionButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles rbpFont.CaptionButtonClick
        TextControl.FontDialog()
    End Sub

#Region "Colors"

    ''' <summary>
    ''' Fills both colour galleries; called from InitForm before the colour popup is created.
    ''' </summary>
    Private Sub InitColorGallery()
        Me.InitFontColorGallery()
        Me.InitFontBackgroundColorGallery()
    End Sub

    ''' <summary>
    ''' Web colours except Transparent go into group 0 of both the drop-down and the ribbon gallery,
    ''' system colours only into group 1 of the drop-down. Each item keeps its Color in Tag, which
    ''' the draw and click handlers cast back, and only the drop-down is wrapped in BeginUpdate and
    ''' EndUpdate.
    ''' </summary>
    Private Sub InitFontColorGallery()
        Me.gddFontColor.BeginUpdate()
        For Each color As Color In DevExpress.XtraEditors.Popup.ColorListBoxViewInfo.WebColors
            If color.Equals(Drawing.Color.Transparent) Then
                Continue For
            End If
            Dim item As New GalleryItem()
            item.Caption = color.Name
            item.Tag = color
            item.Hint = color.Name
            Me.gddFontColor.Gallery.Groups(0).Items.Add(item)
            Me.rgbiFontColor.Gallery.Groups(0).Items.Add(item)
        Next
        For Each color As Color In DevExpress.XtraEditors.Popup.ColorListBoxViewInfo.SystemColors
            Dim item As New GalleryItem()
            item.Caption = color.Name
            item.Tag = color
            item.Hint = color.Name
            Me.gddFontColor.Gallery.Groups(1).Items.Add(item)
        Next
        Me.gddFontColor.EndUpdate()
    End Sub
    ''' <summary>
    ''' Same layout as InitFontColorGallery for the text background galleries: web colours minus
    ''' Transparent in group 0 of both, system colours only in group 1 of the drop-down.
    ''' </summary>
    Private Sub InitFontBackgroundColorGallery()
        Me.gddFontBackground.BeginUpdate()
        For Each color As Color In DevExpress.XtraEditors.Popup.ColorListBoxViewInfo.WebColors
            If color.Equals(Drawing.Color.Transparent) Then
                Continue For
            End If
            Dim item As New GalleryItem()
            item.Caption = color.Name
            item.Tag = color
            item.Hint = color.Name
            Me.gddFontBackground.Gallery.Groups(0).Items.Add(item)
            Me.rgbiFontBackground.Gallery.Groups(0).Items.Add(item)
        Next
        For Each color As Color In DevExpress.XtraEditors.Popup.ColorListBoxViewInfo.SystemColors
            Dim item As New GalleryItem()
            item.Caption = color.Name
            item.Tag = color
            item.Hint = color.Name
            Me.gddFontBackground.Gallery.Groups(1).Items.Add(item)
        Next
        Me.gddFontBackground.EndUpdate()
    End Sub

    ''' <summary>
    ''' Each colour item's image is just a rectangle filled with its Tag colour; Handled = True
    ''' suppresses the default image drawing.
    ''' </summary>
    Private Sub gddFontColor_Gallery_CustomDrawItemImage(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemCustomDrawEventArgs) Handles gddFontColor.GalleryCustomDrawItemImage, rgbiFontColor.GalleryCustomDrawItemImage
        Dim color As Color = CType(e.Item.Tag, Color)
        Using brush As Brush = New SolidBrush(color)
            e.Cache.FillRectangle(brush, e.Bounds)
            e.Handled = True
        End Using
    End Sub
    ''' <summary>
    ''' Background galleries draw their swatches the same way, filling the item bounds with the Tag
    ''' colour.
    ''' </summary>
    Private Sub gddFontBackground_GalleryCustomDrawItemImage(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemCustomDrawEventArgs) Handles gddFontBackground.GalleryCustomDrawItemImage, rgbiFontBackground.GalleryCustomDrawItemImage
        Dim color As Color = CType(e.Item.Tag, Color)
        Using brush As Brush = New SolidBrush(color)
            e.Cache.FillRectangle(brush, e.Bounds)
            e.Handled = True
        End Using
    End Sub
    ''' <summary>
    ''' Sets the selection's text colour; of the two colour commands only this one updates the
    ''' checked colour item, and nothing happens when the editor is missing.
    ''' </summary>
    Private Sub SetFontColor(ByVal color As Color, ByVal item As GalleryItem)
        If TextControl Is Nothing Then
            Return
        End If
        ' colorPopup.ResultColor is shared by the text and background color commands, so it always
        ' holds the last color applied by either.
        colorPopup.ResultColor = color
        TextControl.Selection.ForeColor = colorPopup.ResultColor
        If (Not item Is Nothing) Then
            Me.CurrentColorItem = item
        End If
    End Sub
    ''' <summary>
    ''' Background counterpart of SetFontColor: the colour goes through colorPopup.ResultColor to
    ''' the selection's TextBackColor, and the checked colour item is left as it is.
    ''' </summary>
    Private Sub SetFontBackgroundColor(ByVal color As Color, ByVal item As GalleryItem)
        If TextControl Is Nothing Then
            Return
        End If
        colorPopup.ResultColor = color
        TextControl.Selection.TextBackColor = colorPopup.ResultColor
    End Sub
    ''' <summary>
    ''' Tag holds the Color stored by InitFontColorGallery, so the cast always sees a Color for
    ''' items built there.
    ''' </summary>
    Private Sub gddFontColor_Gallery_ItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles gddFontColor.GalleryItemClick
        Me.SetFontColor(CType(e.Item.Tag, Color), e.Item)
    End Sub
    Private Sub gddFontBackground_GalleryItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles gddFontBackground.GalleryItemClick
        Me.SetFontBackgroundColor(CType(e.Item.Tag, Color), e.Item)
    End Sub
    Private Sub rgbiFontColor_Gallery_ItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles rgbiFontColor.GalleryItemClick
        Me.SetFontColor(CType(e.Item.Tag, Color), e.Item)
    End Sub
    Private Sub rgbiFontBackground_GalleryItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles rgbiFontBackground.GalleryItemClick
        Me.SetFontBackgroundColor(CType(e.Item.Tag, Color), e.Item)
    End Sub
    ''' <summary>
    ''' The text-colour and background caption buttons both open the same colour popup at the
    ''' current mouse position.
    ''' </summary>
    Private Sub rbpFontColor_CaptionButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles rbpFontColor.CaptionButtonClick
        ppcColor.ShowPopup(RibbonControl.Manager, MousePosition)
    End Sub
    Private Sub rbpTextBackColor_CaptionButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles rbpTextBackColor.CaptionButtonClick
        ppcColor.ShowPopup(RibbonControl.Manager, MousePosition)
    End Sub
    ''' <summary>
    ''' Scans every group in order and returns the first item whose caption equals the colour's
    ''' Name, or Nothing. Color.Red matches the "Red" item in group 0 before any later group is
    ''' checked; a colour built from ARGB values has a hexadecimal Name that matches no caption, so
    ''' the result is Nothing.
    ''' </summary>
    Private Function GetColorItemByColor(ByVal color As Color, ByVal gallery As Gallery.BaseGallery) As GalleryItem
        For Each groupItem As GalleryItemGroup In gallery.Groups
            For Each itm As GalleryItem In groupItem.Items
                If itm.Caption = color.Name Then
                    Return itm
                End If
            Next
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Exact, case-sensitive match of the font name against item captions, first group first; an
    ''' unknown name returns Nothing.
    ''' </summary>
    Private Function GetFontItemByFont(ByVal fontName As String, ByVal gallery As Gallery.BaseGallery) As GalleryItem
        For Each groupItem As GalleryItemGroup In gallery.Groups
            For Each itm As GalleryItem In groupItem.Items
                If itm.Caption = fontName Then
                    Return itm
                End If
            Next
        Next
        Return Nothing
    End Function

    Private fCurrentFontItem As GalleryItem
    ''' <summary>
    ''' The setter keeps at most one checked font item: assigning the current item does nothing,
    ''' otherwise the old item is unchecked, the new one checked and scrolled into view, and Nothing
    ''' simply clears the check.
    ''' </summary>
    Private Property CurrentFontItem() As GalleryItem
        Get
            Return Me.fCurrentFontItem
        End Get
        Set(ByVal value As GalleryItem)
            If Me.fCurrentFontItem Is value Then
                Return
            End If
            If Not Me.fCurrentFontItem Is Nothing Then
                Me.fCurrentFontItem.Checked = False
            End If
            Me.fCurrentFontItem = value
            If Not Me.fCurrentFontItem Is Nothing Then
                Me.fCurrentFontItem.Checked = True
                MakeFontVisible(Me.fCurrentFontItem)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Scrolls both font galleries to the current font item field so the checked font is in view.
    ''' </summary>
    Private Sub MakeFontVisible(ByVal item As GalleryItem)
        Me.gddFont.Gallery.MakeVisible(Me.fCurrentFontItem)
        Me.rgbiFont.Gallery.MakeVisible(Me.fCurrentFontItem)
    End Sub
    Private fCurrentColorItem As GalleryItem
    ''' <summary>
    ''' Mirrors CurrentFontItem for colours: unchecks the previous item, checks the new one and
    ''' scrolls to it; Nothing only clears the check.
    ''' </summary>
    Private Property CurrentColorItem() As GalleryItem
        Get
            Return Me.fCurrentColorItem
        End Get
        Set(ByVal value As GalleryItem)
            If (Me.fCurrentColorItem Is value) Then
                Return
            End If
            If (Not Me.fCurrentColorItem Is Nothing) Then
                Me.fCurrentColorItem.Checked = False
            End If
            fCurrentColorItem = value
            If (Not Me.fCurrentColorItem Is Nothing) Then
                Me.fCurrentColorItem.Checked = True
                MakeColorVisible(Me.fCurrentColorItem)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Scrolls the colour drop-down and the ribbon colour gallery to the current colour item field.
    ''' </summary>
    Private Sub MakeColorVisible(ByVal item As GalleryItem)
        Me.gddFontColor.Gallery.MakeVisible(Me.fCurrentColorItem)
        Me.rgbiFontColor.MakeVisible(Me.fCurrentColorItem)
    End Sub

    Private Sub CurrentFontChanged()
        If TextControl Is Nothing Then
            Return
        End If
        If TextControl.Selection.FontName = "" Then
            Return
        End If
        CurrentFontItem = GetFontItemByFont(TextControl.Selection.FontName, rgbiFont.Gallery)
        CurrentColorItem = GetColorItemByColor(TextControl.Selection.ForeColor, rgbiFontColor.Gallery)
    End Sub

    ''' <summary>
    ''' Each time the font drop-down opens it scrolls to the checked font so the active choice is
    ''' visible.
    ''' </summary>
    Private Sub gddFont_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gddFont.Popup
        MakeFontVisible(CurrentFontItem)
    End Sub
    Private Sub gddFontColor_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gddFontColor.Popup
        MakeColorVisible(CurrentColorItem)
    End Sub

#End Region

#End Region

#Region "DocumentManipulationCommands"


    Private Sub itmAlignCenter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmAlignCenter.ItemClick
        TextControl.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Center
    End Sub

    Private Sub itmAlignLeft_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmAlignLeft.ItemClick
        TextControl.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Left
    End Sub

    Private Sub itmAlignRight_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmAlignRight.ItemClick
        TextControl.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' Bold and italic toggle by reading the selection's current state and writing its negation.
    ''' </summary>
    Private Sub itmBold_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmBold.ItemClick
        TextControl.Selection.Bold = Not TextControl.Selection.Bold
    End Sub
    Private Sub itmBulletsNumber_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmBulletsNumber.ItemClick
        BulletsNumber()
    End Sub

    Private Sub itmBulletsRound_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmBullets.ItemClick
        Bullets()
    End Sub

    Private Sub itmCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmCopy.ItemClick
        Copy()
    End Sub

    Private Sub itmCut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmCut.ItemClick
        Cut()
    End Sub

    ''' <summary>
    ''' Only a Yes answer deletes through FileHandler1 and closes the form; if the delete throws,
    ''' the full exception text is shown and the form stays open.
    ''' </summary>
    Private Sub itmDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDelete.ItemClick
        If DevExpress.XtraEditors.XtraMessageBox.Show(Me, _
                                                      "Are you sure you want to delete the Current Document?", _
                                                      "Delete Confirm", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Try
                FileHandler1.Delete()
                Me.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.ToString, "Delete Failed")
            End Try
        End If
    End Sub

    Private Sub itmItalic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmItalic.ItemClick
        TextControl.Selection.Italic = Not TextControl.Selection.Italic
    End Sub

    ''' <summary>
    ''' Opens an independent empty document form and puts it under this form's MDI parent; it is
    ''' shown first and attached to the parent afterwards.
    ''' </summary>
    Private Sub itmNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmNew.ItemClick
        Dim frm As New frmDocument
        frm.Show()
        frm.MdiParent = MdiParent
        frm = Nothing
    End Sub

    Private Sub itmPaste_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPaste.ItemClick
        Paste()
    End Sub

    ''' <summary>
    ''' The caption is passed as the print job's document name; print and preview errors are shown
    ''' as messages instead of propagating.
    ''' </summary>
    Private Sub itmPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPrint.ItemClick
        Try
            TextControl.Print(DocumentName)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Print Error")
        End Try
    End Sub

    Private Sub itmPrintPreview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPrintPreview.ItemClick
        Try
            TextControl.PrintPreview(DocumentName)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Print Error")
        End Try
    End Sub

    Private Sub itmRedo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmRedo.ItemClick
        Redo()
    End Sub

    ''' <summary>
    ''' Derived forms may override how saving is done; errors from FileHandler1 are reported in a
    ''' message box rather than thrown to the ribbon.
    ''' </summary>
    Protected Overridable Sub FileSave()
        Try
            FileHandler1.FileSave()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Save Error")
        End Try
    End Sub
    Private Sub itmSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmSave.ItemClick
        FileSave()
    End Sub

    ''' <summary>
    ''' The caption is updated to FileHandler1.DocumentFileName only when FileSaveAs returns without
    ''' throwing, so a failed save keeps the old name.
    ''' </summary>
    Private Sub itmSaveAs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmSaveAs.ItemClick
        Try
            FileHandler1.FileSaveAs()
            Me.DocumentName = FileHandler1.DocumentFileName
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Save Error")
        End Try
    End Sub

    Private Sub itmSelectAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmSelectAll.ItemClick
        SelectAll()
    End Sub

    ''' <summary>
    ''' Any underline style other than None counts as underlined and is removed; otherwise word
    ''' underline is applied.
    ''' </summary>
    Private Sub itmUnderline_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmUnderline.ItemClick
        If TextControl.Selection.Underline = FontUnderlineStyle.None Then
            TextControl.Selection.Underline = FontUnderlineStyle.WordUnderline
        Else
            TextControl.Selection.Underline = FontUnderlineStyle.None
        End If
    End Sub

    Private Sub itmUndo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmUndo.ItemClick
        Undo()
    End Sub

    Private Sub itmFind_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmFind.ItemClick
        Find()
    End Sub

    Private Sub itmReplace_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmReplace.ItemClick
        Replace()
    End Sub
    ''' <summary>
    ''' Adds a new image left-aligned in a new paragraph at the editor's position -1; the image
    ''' object carries no file here, so the editor supplies its content.
    ''' </summary>
    Private Sub itmImage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmImage.ItemClick
        Dim image As New TXTextControl.Image()
        image.SaveMode = ImageSaveMode.Automatic
        TextControl.Images.Add(image, HorizontalAlignment.Left, -1, ImageInsertionMode.InsertInNewParagraph)
    End Sub

    ''' <summary>
    ''' Shows the header dialog and, on OK, switches to page view, creates the full header and
    ''' footer set if none exists, then writes the entered text into the first-page header when the
    ''' caret is on page 1 and into the primary header otherwise. Activate and Deactivate bracket
    ''' the edit so the text lands in the header, not the body; the dialog is disposed whichever
    ''' button closed it.
    ''' </summary>
    Private Sub itmHeader_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmHeader.ItemClick
        Dim frmHeader As New dlgHeaderFooter
        frmHeader.Text = "Header"

        If frmHeader.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If TextControl.ViewMode <> ViewMode.PageView Then
                TextControl.ViewMode = ViewMode.PageView
            End If
            If TextControl.HeadersAndFooters.Count = 0 Then
                TextControl.HeadersAndFooters.Add(HeaderFooterType.All)
            End If
            If TextControl.InputPosition.Page = 1 Then
                With TextControl.HeadersAndFooters.GetItem(HeaderFooterType.FirstHeader)
                    .Activate()
                    .Selection.Text = frmHeader.txtHeaderFooter.Text
                    .Deactivate()
                End With
            Else
                With TextControl.HeadersAndFooters.GetItem(HeaderFooterType.PrimaryHeader)
                    .Activate()
                    .Selection.Text = frmHeader.txtHeaderFooter.Text
                    .Deactivate()
                End With

            End If
        End If
        frmHeader.Dispose()
    End Sub

    ''' <summary>
    ''' Footer counterpart of itmHeader_ItemClick, using the first-page footer on page 1 and the
    ''' primary footer elsewhere; unlike the header command it leaves the view mode as it is.
    ''' </summary>
    Private Sub itmFooter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmFooter.ItemClick
        Dim frmFooter As New dlgHeaderFooter
        frmFooter.Text = "Footer"
        If frmFooter.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If TextControl.HeadersAndFooters.Count = 0 Then
                TextControl.HeadersAndFooters.Add(HeaderFooterType.All)
            End If
            If TextControl.InputPosition.Page = 1 Then
                With TextControl.HeadersAndFooters.GetItem(HeaderFooterType.FirstFooter)
                    .Activate()
                    .Selection.Text = frmFooter.txtHeaderFooter.Text
                    .Deactivate()
                End With
            Else
                With TextControl.HeadersAndFooters.GetItem(HeaderFooterType.PrimaryFooter)
                    .Activate()
                    .Selection.Text = frmFooter.txtHeaderFooter.Text
                    .Deactivate()
                End With

            End If
        End If
        frmFooter.Dispose()
    End Sub
    Private Sub itmInsertPage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmInsertPage.ItemClick
        ' Writes a form-feed character at the selection, which the editor treats as a page break.
        TextControl.Selection.Text = ControlChars.FormFeed
    End Sub
    Private Sub itmDocViewNormal_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDocViewNormal.ItemClick
        TextControl.ViewMode = TXTextControl.ViewMode.NormalView
    End Sub

    Private Sub itmDocViewPage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDocViewPage.ItemClick
        TextControl.ViewMode = TXTextControl.ViewMode.PageView
    End Sub

    Private Sub itmStyle_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            TextControl.FormattingStylesDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub itmPageNumbers_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPageNumbers.ItemClick
        InsertPageNumber()
    End Sub

    ''' <summary>
    ''' Sends a plain-text copy of the document to the spell checker. Carriage returns are stripped
    ''' so each line break counts as a single character, because SpellCheck_BadWord uses the
    ''' checker's offsets directly as editor selection positions; Clear afterwards resets the
    ''' checker.
    ''' </summary>
    Private Sub itmSpellCheck_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmSpellCheck.ItemClick
        Dim text As String = ""
        TextControl.Save(text, StringStreamType.PlainText)
        text = text.Replace(ControlChars.Cr, "")
        SpellCheck.CheckString(text)
        SpellCheck.Clear()
    End Sub

    ''' <summary>
    ''' The PDF options dialog works on FileHandler1, and the PDF is written only when it closes
    ''' with OK; any error is shown as a save error.
    ''' </summary>
    Private Sub itmPDF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPDF.ItemClick

        Try
            Dim dlg As New dlgPdfOptions(FileHandler1)
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileHandler1.SavePDF()
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Save Error")
        End Try
    End Sub

    Private Sub itmClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmClose.ItemClick
        Me.Close()
    End Sub

    Private Sub itmOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmOpen.ItemClick
        OpenFile()
    End Sub

    Private Sub itmStatistics_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmStatistics.ItemClick
        ' The statistics dialog is given the editor so it can read the document directly.
        With New dlgStatistics(TextControl)
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' The caption button of the edit group opens the editor's find dialog.
    ''' </summary>
    Private Sub rpgEdit_CaptionButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles rpgEdit.CaptionButtonClick
        Find()
    End Sub
    Private Sub rpgFile_CaptionButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs)
        OpenFile()
    End Sub
    Private Sub itmFontProperties_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmFontProperties.ItemClick
        TextControl.FontDialog()
    End Sub

    ''' <summary>
    ''' Does nothing in this class; TextControl_Changed calls it each time the page count changes,
    ''' so an override in a derived form runs then.
    ''' </summary>
    Public Overridable Sub RefreshTOC()
    End Sub

    ''' <summary>
    ''' Changed fires on every edit, so the page-count text is compared first and the update and
    ''' RefreshTOC run only when the count differs, for example when the document grows from 2 to 3
    ''' pages and CurrentPage still reads "2".
    ''' </summary>
    Private Sub TextControl_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextControl.Changed
        If CurrentPage.Text <> TextControl.Pages.ToString() Then
            UpdatePageNumber()
            RefreshTOC()
        End If
    End Sub
    ''' <summary>
    ''' CurrentPage receives the total page count as text, not the page the caret is on.
    ''' </summary>
    Private Sub UpdatePageNumber()
        CurrentPage.Text = CStr(TextControl.Pages)
    End Sub

#End Region

#Region "PageNumbers"
    Dim ActiveHeaderFooter As HeaderFooter
    ''' <summary>
    ''' A single TextField instance whose text is the document's page count; InsertPageNumber places
    ''' it in a header or footer and UpdatePageNumber rewrites it.
    ''' </summary>
    Dim CurrentPage As New TextField()
    Dim HeaderText As New TextField
    Dim FooterText As New TextField
    Dim PageNumbersInitialized As Boolean

    ''' <summary>
    ''' Shows the page-number dialog and, on OK, writes the prefix text and a page number field into
    ''' a header or footer, then refreshes the page-count field; the dialog is disposed on both
    ''' paths.
    ''' </summary>
    Sub InsertPageNumber()

        Dim fdlg As New dlgPageNumbers()
        If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim pageNumberField As PageNumberField
            Dim targetHeaderFooter As HeaderFooter
            ' "Header" targets the primary header, while "Footer" and any other placement target
            ' the primary footer; in each case the full header and footer set is created first if
            ' the document has none.
            Select Case fdlg.PlacementType
                Case "Header"
                    If TextControl.HeadersAndFooters.Count = 0 Then
                        Me.TextControl.HeadersAndFooters.Add(HeaderFooterType.All)
                    End If
                    targetHeaderFooter = TextControl.HeadersAndFooters.GetItem(HeaderFooterType.PrimaryHeader)

                Case "Footer"
                    If TextControl.HeadersAndFooters.Count = 0 Then
                        Me.TextControl.HeadersAndFooters.Add(HeaderFooterType.All)
                    End If
                    targetHeaderFooter = TextControl.HeadersAndFooters.GetItem(HeaderFooterType.PrimaryFooter)

                Case Else
                    If TextControl.HeadersAndFooters.Count = 0 Then
                        Me.TextControl.HeadersAndFooters.Add(HeaderFooterType.All)
                    End If
                    targetHeaderFooter = TextControl.HeadersAndFooters.GetItem(HeaderFooterType.PrimaryFooter)
            End Select
            ' Activating the header or footer makes its own Selection the place where the text and
            ' fields below are inserted.
            targetHeaderFooter.Activate()

            'Set the Actual Page Number Values.
            Select Case fdlg.NumberType
                ' Inserts FirstText, a space, SecondText and a space, puts the page number field
                ' at FirstText.Length and the page-count field at FirstText.Length +
                ' SecondText.Length + 4. With FirstText "Page" and SecondText "of", the text is
                ' "Page of ", the number field goes in at 4 and the count field at 4 + 2 + 4 = 10.
                Case "Arabic"
                    pageNumberField = New PageNumberField(1, NumberFormat.Arabic)
                    targetHeaderFooter.Selection.Text = fdlg.FirstText + " " + fdlg.SecondText + " "
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length
                    targetHeaderFooter.PageNumberFields.Add(pageNumberField)
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length + fdlg.SecondText.Length + 4
                    targetHeaderFooter.TextFields.Add(CurrentPage)
                Case "SmallRoman"
                    ' Roman and letter formats write FirstText and three spaces, add the number
                    ' field, then move the selection to FirstText.Length + 2 (6 for "Page");
                    ' SecondText and the page-count field are not used in these formats.
                    pageNumberField = New PageNumberField(1, NumberFormat.SmallRoman)
                    targetHeaderFooter.Selection.Text = fdlg.FirstText + "   "
                    targetHeaderFooter.PageNumberFields.Add(pageNumberField)
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length + 2

                Case "LargeRoman"
                    pageNumberField = New PageNumberField(1, NumberFormat.LargeRoman)
                    targetHeaderFooter.Selection.Text = fdlg.FirstText + "   "
                    targetHeaderFooter.PageNumberFields.Add(pageNumberField)
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length + 2
                Case "Letters"
                    pageNumberField = New PageNumberField(1, NumberFormat.Letters)
                    targetHeaderFooter.Selection.Text = fdlg.FirstText + "   "
                    targetHeaderFooter.PageNumberFields.Add(pageNumberField)
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length + 2

                Case "CapitalLetters"
                    pageNumberField = New PageNumberField(1, NumberFormat.CapitalLetters)
                    targetHeaderFooter.Selection.Text = fdlg.FirstText + "   "
                    targetHeaderFooter.PageNumberFields.Add(pageNumberField)
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length + 2

                Case Else
                    ' Any other number type is handled exactly like "Arabic", including the
                    ' page-count field.
                    pageNumberField = New PageNumberField(1, NumberFormat.Arabic)
                    targetHeaderFooter.Selection.Text = fdlg.FirstText + " " + fdlg.SecondText + " "
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length
                    targetHeaderFooter.PageNumberFields.Add(pageNumberField)
                    targetHeaderFooter.Selection.Start = fdlg.FirstText.Length + fdlg.SecondText.Length + 4
                    targetHeaderFooter.TextFields.Add(CurrentPage)
            End Select
            ' Deactivating returns input to the body; UpdatePageNumber then fills CurrentPage with
            ' the current page count so it is correct straight away.
            targetHeaderFooter.Deactivate()
            PageNumbersInitialized = True
            UpdatePageNumber()
        End If
        fdlg.Dispose()
    End Sub
#End Region

#Region "Commands"

    ''' <summary>
    ''' Document links are expected to point at a TextField; if the target is missing or of another
    ''' type, the exception is swallowed and the click does nothing.
    ''' </summary>
    Private Sub TextControl_DocumentLinkClicked(ByVal sender As Object, ByVal e As TXTextControl.DocumentLinkEventArgs) Handles TextControl.DocumentLinkClicked
        Try
            CType(e.DocumentLink.DocumentTarget, TextField).ScrollTo()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Offers to save a dirty document before opening: Yes saves, No opens without saving, and
    ''' Cancel returns before the open dialog.
    ''' </summary>
    Public Sub OpenFile()
        If FileHandler1.DocumentDirty Then
            Dim answer As DialogResult = MessageBox.Show("Save changes to " + Me.Text + "?", _
                   "Question", MessageBoxButtons.YesNoCancel)
            ' Only a Yes answer saves before the open dialog is shown; Cancel keeps the document
            ' and opens nothing.
            If answer = DialogResult.Yes Then
                FileHandler1.FileSave()
            End If
            If answer = DialogResult.Cancel Then Return


        End If

        ' After FileOpen the caption takes FileHandler1.DocumentName only when that name is
        ' non-empty; an empty name leaves the caption as it was.
        FileHandler1.FileOpen()
        If FileHandler1.DocumentName <> "" Then
            DocumentName = FileHandler1.DocumentName
        End If

    End Sub
    Public Sub Cut()
        TextControl.Cut()
    End Sub
    Public Sub Copy()
        TextControl.Copy()
    End Sub
    Public Sub Paste()
        TextControl.Paste()
    End Sub
    Public Sub Undo()
        TextControl.Undo()
    End Sub
    Public Sub Redo()
        TextControl.Redo()
    End Sub
    Public Sub SelectAll()
        TextControl.SelectAll()
    End Sub

    ''' <summary>
    ''' Turns the selected paragraphs into a bulleted list; BulletsNumber does the same with decimal
    ''' numbering.
    ''' </summary>
    Public Sub Bullets()
        TextControl.Selection.ListFormat.Type = ListType.Bullets
    End Sub

    Public Sub BulletsNumber()
        TextControl.Selection.ListFormat.Type = ListType.Decimal
    End Sub

    ''' <summary>
    ''' Returns at once when the document has no headers or footers, so the settings dialog only
    ''' opens when there is something to edit; any error from the dialog is swallowed.
    ''' </summary>
    Public Sub HeaderAttributes()
        If TextControl.HeadersAndFooters.Count = 0 Then Return
        Try
            Dim dlg As New dlgHeaderSettings
            dlg.tx = TextControl
            dlg.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Find and Replace open the editor's own dialogs on the current document.
    ''' </summary>
    Public Sub Find()
        TextControl.Find()
    End Sub

    Public Sub Replace()
        TextControl.Replace()
    End Sub

#Region "hyperlinks"

    Private Sub HighlightHyperlinks(ByVal tx As TXTextControl.TextControl, ByVal Highlight As Boolean)

        Dim actStart As Integer = tx.Selection.Start
        Dim actLength As Integer = tx.Selection.Length

        Dim hpl As HypertextLink
        For Each hpl In tx.HypertextLinks
            tx.Selection.Start = hpl.Start - 1
            tx.Selection.Length = hpl.Length
            If Highlight Then
                tx.Selection.ForeColor = Color.Blue
                tx.Selection.Underline = FontUnderlineStyle.WordUnderline
            Else
                tx.Selection.ForeColor = Color.Black
                tx.Selection.Underline = FontUnderlineStyle.None
            End If
            tx.Selection.Start = actStart
            tx.Selection.Length = actLength
        Next
    End Sub
    ''' <summary>
    ''' The hyperlink dialog is given the editor to work on and is disposed after it closes.
    ''' </summary>
    Private Sub itmHyperLink_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmHyperLink.ItemClick
        Dim dlg As New dlgHyperLink
        dlg.tx = TextControl
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

#End Region

#Region "Table"

    Private Sub itmTableGridLines_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableGridLines.ItemClick
        ' Toggles the display of table grid lines for the editor's tables.
        TextControl.Tables.GridLines = Not TextControl.Tables.GridLines
    End Sub

    Private Sub itmTableProperties_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableProperties.ItemClick
        ' Errors from the table format dialog are swallowed, so the command silently does nothing
        ' when it cannot open.
        Try
            TextControl.TableFormatDialog()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub itmTableColumnLeft_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableColumnLeft.ItemClick
        ' Tables.GetItem() without arguments returns the table at the current input position; the
        ' column, row, split, select and delete commands below all act on that table.
        TextControl.Tables.GetItem().Columns.Add(TableAddPosition.Before)
    End Sub

    Private Sub itmTableColumnRight_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableColumnRight.ItemClick
        TextControl.Tables.GetItem().Columns.Add(TableAddPosition.After)
    End Sub

    Private Sub itmTableDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableDelete.ItemClick
        TextControl.Tables.Remove()
    End Sub

    Private Sub itmTableInsert_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableInsert.ItemClick
        ' The insert-table dialog works directly on this editor and is disposed once it closes.
        Dim dlg As New dlgInsertTable()
        dlg.tx = TextControl
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

    Private Sub itmTableRowAbove_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableRowAbove.ItemClick
        ' Adds exactly one row above the current row; the next command adds one below it.
        TextControl.Tables.GetItem().Rows.Add(TableAddPosition.Before, 1)
    End Sub

    Private Sub itmTableRowBelow_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableRowBelow.ItemClick
        TextControl.Tables.GetItem().Rows.Add(TableAddPosition.After, 1)
    End Sub

    Private Sub itmTableSelect_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableSelect.ItemClick
        TextControl.Tables.GetItem().Select()
    End Sub

    Private Sub itmTableSelectCell_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableSelectCell.ItemClick
        TextControl.Tables.GetItem().Cells.GetItem().Select()
    End Sub

    Private Sub itmTableSelectRow_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableSelectRow.ItemClick
        TextControl.Tables.GetItem().Rows.GetItem().Select()
    End Sub

    Private Sub itmTableSplitAbove_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableSplitAbove.ItemClick
        ' Splits the current table at the current row, with the new boundary placed before or
        ' after it as given.
        TextControl.Tables.GetItem().Split(TableAddPosition.Before)
    End Sub

    Private Sub itmTableSplitBelow_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTableSplitBelow.ItemClick
        TextControl.Tables.GetItem().Split(TableAddPosition.After)
    End Sub

    Private Sub itmDeleteTableColumn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDeleteTableColumn.ItemClick
        TextControl.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub itmDeleteTableRows_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDeleteTableRows.ItemClick
        TextControl.Tables.GetItem().Rows.Remove()
    End Sub

#End Region

#Region "TextBudy"
    Private Sub itmTextFrame_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTextFrame.ItemClick
        ' Inserts an empty text frame of 2000 by 1000 editor units, left-aligned in a new
        ' paragraph at the editor's position -1.
        Dim size As New Size(2000, 1000)
        Dim frame As New TextFrame(size)
        TextControl.TextFrames.Add(frame, HorizontalAlignment.Left, -1, TextFrameInsertionMode.InsertInNewParagraph)
    End Sub

    Private Sub itmParagraphFormat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmParagraphFormat.ItemClick
        ' Paragraph and tab commands open the editor's own dialogs for the selection.
        TextControl.ParagraphFormatDialog()
    End Sub

    Private Sub itmTabsFormat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTabsFormat.ItemClick
        TextControl.TabDialog()
    End Sub

    ''' <summary>
    ''' HeaderAttributes already swallows its own dialog errors; this handler also swallows anything
    ''' thrown before the dialog appears.
    ''' </summary>
    Private Sub itmHeaderFooterFormat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmHeaderFooterFormat.ItemClick
        Try
            HeaderAttributes()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub itmImageFormat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmImageFormat.ItemClick
        ' Image and text frame attribute dialogs swallow any exception, so the command does
        ' nothing when nothing suitable is selected.
        Try
            TextControl.ImageAttributesDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub itmTextFrameFormat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTextFrameFormat.ItemClick
        Try
            TextControl.TextFrameAttributesDialog()
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Spell Check"

    ''' <summary>
    ''' Selects the misspelled word in the editor from the checker's offsets, which refer to the
    ''' plain-text copy built by itmSpellCheck_ItemClick.
    ''' </summary>
    Private Sub SpellCheck_BadWord(ByVal sender As Object, ByVal e As C1.Win.C1Spell.BadWordEventArgs) Handles SpellCheck.BadWord
        TextControl.Selection.Start = SpellCheck.SelStart
        TextControl.Selection.Length = SpellCheck.SelLength
    End Sub

    ''' <summary>
    ''' Set only by SpellCheck_DialogAction when Change All is chosen and cleared by the next
    ''' SpellCheck_Changed, so it affects a single change.
    ''' </summary>
    Dim ChangeAllFlag As Boolean
    ''' <summary>
    ''' With Change All every case-sensitive occurrence of the checked word is replaced from the
    ''' start of the document; otherwise only the selection set by SpellCheck_BadWord is replaced.
    ''' Replacing "teh" found at 10 with "the" resumes the search at 13.
    ''' </summary>
    Private Sub SpellCheck_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles SpellCheck.Changed
        Dim findStart As Integer = 0
        Dim resultFind As Integer = 0

        If ChangeAllFlag Then
            resultFind = TextControl.Find(SpellCheck.CheckWord, findStart, FindOptions.MatchCase)
            While (resultFind <> -1)
                TextControl.Selection.Text = SpellCheck.DialogChangedWord
                ' The search resumes past the text just written, measured by the corrected word.
                findStart = resultFind + SpellCheck.DialogChangedWord.Length
                resultFind = TextControl.Find(SpellCheck.CheckWord, findStart, FindOptions.MatchCase)
            End While
            ChangeAllFlag = False
        Else
            TextControl.Selection.Text = SpellCheck.DialogChangedWord
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the spell check was cancelled or finished.
    ''' </summary>
    Private Sub SpellCheck_Complete(ByVal sender As Object, ByVal e As C1.Win.C1Spell.CompleteEventArgs) Handles SpellCheck.Complete
        If e.Cancelled Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Spelling Check has been cancelled.")
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Spelling Check has completed successfully.")
        End If
    End Sub

    ''' <summary>
    ''' Only the Change All action is recorded; every other dialog action leaves ChangeAllFlag as it
    ''' is.
    ''' </summary>
    Private Sub SpellCheck_DialogAction(ByVal sender As Object, ByVal e As C1.Win.C1Spell.DialogActionEventArgs) Handles SpellCheck.DialogAction
        If (e.Action = C1.Win.C1Spell.DialogActionEnum.ChangeAll) Then
            ChangeAllFlag = True
        End If
    End Sub

#End Region

#End Region

#Region "ZoomCommands"

    Private Sub itmZoom100_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmZoom100.ItemClick
        ' ZoomFactor is a percentage, so these commands set fixed zoom levels from 25 to 300.
        TextControl.ZoomFactor = 100
    End Sub

    Private Sub itmZoom150_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmZoom150.ItemClick
        TextControl.ZoomFactor = 150
    End Sub

    Private Sub itmZoom200_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmZoom200.ItemClick
        TextControl.ZoomFactor = 200
    End Sub

    Private Sub itmZoom25_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmZoom25.ItemClick
        TextControl.ZoomFactor = 25
    End Sub

    Private Sub itmZoom300_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmZoom300.ItemClick
        TextControl.ZoomFactor = 300
    End Sub

    Private Sub itmZoom50_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmZoom50.ItemClick
        TextControl.ZoomFactor = 50
    End Sub

    Private Sub itmZoom75_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmZoom75.ItemClick
        TextControl.ZoomFactor = 75
    End Sub

    ''' <summary>
    ''' Keeps the picture edit item sized to the ribbon's current height and width whenever the
    ''' ribbon is resized.
    ''' </summary>
    Private Sub RibbonControl_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonControl.SizeChanged
        BarPictureEditItem.EditHeight = RibbonControl.Height
        BarPictureEditItem.Width = RibbonControl.Width
    End Sub

#End Region

End Class
