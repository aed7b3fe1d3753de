<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocument
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup2 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup3 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup4 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup5 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup6 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup7 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup8 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.itmNewDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmNew = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmNew = New DevExpress.XtraBars.BarButtonItem
        Me.itmNewTemplate = New DevExpress.XtraBars.BarButtonItem
        Me.itmOpen = New DevExpress.XtraBars.BarButtonItem
        Me.itmSaveDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmSave = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmSave = New DevExpress.XtraBars.BarButtonItem
        Me.itmSaveAs = New DevExpress.XtraBars.BarButtonItem
        Me.itmPDF = New DevExpress.XtraBars.BarButtonItem
        Me.itmPrintDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmPrint = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmPrint = New DevExpress.XtraBars.BarButtonItem
        Me.itmPrintPreview = New DevExpress.XtraBars.BarButtonItem
        Me.itmDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmClose = New DevExpress.XtraBars.BarButtonItem
        Me.itmPaste = New DevExpress.XtraBars.BarButtonItem
        Me.itmCut = New DevExpress.XtraBars.BarButtonItem
        Me.itmCopy = New DevExpress.XtraBars.BarButtonItem
        Me.itmSelectAll = New DevExpress.XtraBars.BarButtonItem
        Me.itmUndo = New DevExpress.XtraBars.BarButtonItem
        Me.itmRedo = New DevExpress.XtraBars.BarButtonItem
        Me.itmFindDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmFind = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmFind = New DevExpress.XtraBars.BarButtonItem
        Me.itmReplace = New DevExpress.XtraBars.BarButtonItem
        Me.itmBold = New DevExpress.XtraBars.BarButtonItem
        Me.itmItalic = New DevExpress.XtraBars.BarButtonItem
        Me.itmUnderline = New DevExpress.XtraBars.BarButtonItem
        Me.itmFontProperties = New DevExpress.XtraBars.BarButtonItem
        Me.rgbiFont = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.gddFont = New DevExpress.XtraBars.Ribbon.GalleryDropDown(Me.components)
        Me.rgbiFontColor = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.gddFontColor = New DevExpress.XtraBars.Ribbon.GalleryDropDown(Me.components)
        Me.rgbiFontBackground = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.gddFontBackground = New DevExpress.XtraBars.Ribbon.GalleryDropDown(Me.components)
        Me.itmAlignLeft = New DevExpress.XtraBars.BarButtonItem
        Me.itmAlignCenter = New DevExpress.XtraBars.BarButtonItem
        Me.itmAlignRight = New DevExpress.XtraBars.BarButtonItem
        Me.itmBullets = New DevExpress.XtraBars.BarButtonItem
        Me.itmBulletsNumber = New DevExpress.XtraBars.BarButtonItem
        Me.itmInsertPage = New DevExpress.XtraBars.BarButtonItem
        Me.itmImage = New DevExpress.XtraBars.BarButtonItem
        Me.itmHyperLink = New DevExpress.XtraBars.BarButtonItem
        Me.itmTextFrame = New DevExpress.XtraBars.BarButtonItem
        Me.itmHeader = New DevExpress.XtraBars.BarButtonItem
        Me.itmFooter = New DevExpress.XtraBars.BarButtonItem
        Me.itmPageNumbers = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableInsertDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmTableInsert = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmTableInsert = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableColumnLeft = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableColumnRight = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableRowAbove = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableRowBelow = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableDeleteDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmTableDelete = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmTableDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmDeleteTableColumn = New DevExpress.XtraBars.BarButtonItem
        Me.itmDeleteTableRows = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableSplitDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmTableSplit = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmTableSplitAbove = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableSplitBelow = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableSelectDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmTableSelect = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmTableSelect = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableSelectRow = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableSelectCell = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableGridLines = New DevExpress.XtraBars.BarButtonItem
        Me.itmTableProperties = New DevExpress.XtraBars.BarButtonItem
        Me.itmParagraphFormat = New DevExpress.XtraBars.BarButtonItem
        Me.itmTabsFormat = New DevExpress.XtraBars.BarButtonItem
        Me.itmHeaderFooterFormat = New DevExpress.XtraBars.BarButtonItem
        Me.itmImageFormat = New DevExpress.XtraBars.BarButtonItem
        Me.itmTextFrameFormat = New DevExpress.XtraBars.BarButtonItem
        Me.itmDocViewDrop = New DevExpress.XtraBars.BarButtonItem
        Me.pmDocViews = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmDocViewPage = New DevExpress.XtraBars.BarButtonItem
        Me.itmDocViewNormal = New DevExpress.XtraBars.BarButtonItem
        Me.itmZoom = New DevExpress.XtraBars.BarButtonItem
        Me.pmZoom = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmZoom25 = New DevExpress.XtraBars.BarButtonItem
        Me.itmZoom50 = New DevExpress.XtraBars.BarButtonItem
        Me.itmZoom75 = New DevExpress.XtraBars.BarButtonItem
        Me.itmZoom100 = New DevExpress.XtraBars.BarButtonItem
        Me.itmZoom150 = New DevExpress.XtraBars.BarButtonItem
        Me.itmZoom200 = New DevExpress.XtraBars.BarButtonItem
        Me.itmZoom300 = New DevExpress.XtraBars.BarButtonItem
        Me.itmSpellCheck = New DevExpress.XtraBars.BarButtonItem
        Me.itmStatistics = New DevExpress.XtraBars.BarButtonItem
        Me.BarPictureEditItem = New DevExpress.XtraBars.BarEditItem
        Me.pctBanner = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.rbpStyle = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbpFont = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbpFontColor = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbpTextBackColor = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbpInsert = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbpDocument = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rpgDocument = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rpgEdit = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Me.ppcColor = New DevExpress.XtraBars.PopupControlContainer
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl
        Me.TextControl = New TXTextControl.TextControl
        Me.RulerBar1 = New TXTextControl.RulerBar
        Me.RulerBar2 = New TXTextControl.RulerBar
        Me.StatusBar1 = New TXTextControl.StatusBar
        Me.SpellCheck = New C1.Win.C1Spell.C1Spell(Me.components)
        Me.Thesaurus = New C1.Win.C1Thesaurus.C1Thesaurus(Me.components)
        Me.BannerTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmTableInsert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmTableDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmTableSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmTableSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmDocViews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gddFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gddFontColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gddFontBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        Me.RibbonControl.ApplicationButtonKeyTip = ""
        Me.RibbonControl.ApplicationIcon = Global.AlneLio.TigerDoc.My.Resources.Resources.TigerBlue32
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.itmNewDrop, Me.itmNew, Me.itmNewTemplate, Me.itmOpen, Me.itmSaveDrop, Me.itmSave, Me.itmSaveAs, Me.itmPDF, Me.itmPrintDrop, Me.itmPrint, Me.itmPrintPreview, Me.itmDelete, Me.itmClose, Me.itmPaste, Me.itmCut, Me.itmCopy, Me.itmSelectAll, Me.itmUndo, Me.itmRedo, Me.itmFindDrop, Me.itmFind, Me.itmReplace, Me.itmBold, Me.itmItalic, Me.itmUnderline, Me.itmFontProperties, Me.itmAlignLeft, Me.itmAlignCenter, Me.itmAlignRight, Me.itmBullets, Me.itmBulletsNumber, Me.itmInsertPage, Me.itmImage, Me.itmHyperLink, Me.itmTextFrame, Me.itmHeader, Me.itmFooter, Me.itmPageNumbers, Me.itmTableInsertDrop, Me.itmTableInsert, Me.itmTableColumnLeft, Me.itmTableColumnRight, Me.itmTableRowAbove, Me.itmTableRowBelow, Me.itmTableDeleteDrop, Me.itmTableDelete, Me.itmDeleteTableColumn, Me.itmDeleteTableRows, Me.itmTableSplitDrop, Me.itmTableSplitAbove, Me.itmTableSplitBelow, Me.itmTableSelectDrop, Me.itmTableSelect, Me.itmTableSelectRow, Me.itmTableSelectCell, Me.itmTableGridLines, Me.itmTableProperties, Me.itmParagraphFormat, Me.itmTabsFormat, Me.itmHeaderFooterFormat, Me.itmImageFormat, Me.itmTextFrameFormat, Me.itmDocViewDrop, Me.itmDocViewPage, Me.itmDocViewNormal, Me.itmZoom, Me.itmZoom25, Me.itmZoom50, Me.itmZoom75, Me.itmZoom100, Me.itmZoom150, Me.itmZoom200, Me.itmZoom300, Me.itmSpellCheck, Me.itmStatistics, Me.rgbiFont, Me.rgbiFontColor, Me.rgbiFontBackground, Me.BarPictureEditItem})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 79
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rbpStyle, Me.rbpInsert, Me.rbpDocument})
        Me.RibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.pctBanner, Me.RepositoryItemSpinEdit1, Me.RepositoryItemComboBox1, Me.RepositoryItemImageComboBox1})
        Me.RibbonControl.SelectedPage = Me.rbpStyle
        Me.RibbonControl.Size = New System.Drawing.Size(1200, 149)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.itmSave)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.itmUndo)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.itmRedo)
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.BottomPaneControlContainer = Nothing
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmNew)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmOpen)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmSave)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmSaveAs)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmPDF, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmPrint, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmPrintPreview)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmDelete, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmClose, True)
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.RibbonControl
        Me.ApplicationMenu1.RightPaneControlContainer = Nothing
        '
        'itmNewDrop
        '
        Me.itmNewDrop.ActAsDropDown = True
        Me.itmNewDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmNewDrop.Caption = "New"
        Me.itmNewDrop.DropDownControl = Me.pmNew
        Me.itmNewDrop.Id = 0
        Me.itmNewDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.New32
        Me.itmNewDrop.Name = "itmNewDrop"
        '
        'pmNew
        '
        Me.pmNew.ItemLinks.Add(Me.itmNew)
        Me.pmNew.ItemLinks.Add(Me.itmNewTemplate)
        Me.pmNew.Name = "pmNew"
        Me.pmNew.Ribbon = Me.RibbonControl
        '
        'itmNew
        '
        Me.itmNew.Caption = "New"
        Me.itmNew.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.New16
        Me.itmNew.Id = 1
        Me.itmNew.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.New32
        Me.itmNew.Name = "itmNew"
        '
        'itmNewTemplate
        '
        Me.itmNewTemplate.Caption = "New Template"
        Me.itmNewTemplate.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.New16
        Me.itmNewTemplate.Id = 2
        Me.itmNewTemplate.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.New32
        Me.itmNewTemplate.Name = "itmNewTemplate"
        '
        'itmOpen
        '
        Me.itmOpen.Caption = "Open"
        Me.itmOpen.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Open16
        Me.itmOpen.Id = 3
        Me.itmOpen.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Open32
        Me.itmOpen.Name = "itmOpen"
        '
        'itmSaveDrop
        '
        Me.itmSaveDrop.ActAsDropDown = True
        Me.itmSaveDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmSaveDrop.Caption = "Save"
        Me.itmSaveDrop.DropDownControl = Me.pmSave
        Me.itmSaveDrop.Id = 4
        Me.itmSaveDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Save32
        Me.itmSaveDrop.Name = "itmSaveDrop"
        '
        'pmSave
        '
        Me.pmSave.ItemLinks.Add(Me.itmSave)
        Me.pmSave.ItemLinks.Add(Me.itmSaveAs)
        Me.pmSave.Name = "pmSave"
        Me.pmSave.Ribbon = Me.RibbonControl
        '
        'itmSave
        '
        Me.itmSave.Caption = "Save"
        Me.itmSave.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Save16
        Me.itmSave.Id = 5
        Me.itmSave.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Save32
        Me.itmSave.Name = "itmSave"
        '
        'itmSaveAs
        '
        Me.itmSaveAs.Caption = "Save As"
        Me.itmSaveAs.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.SaveAs16
        Me.itmSaveAs.Id = 6
        Me.itmSaveAs.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.SaveAs32
        Me.itmSaveAs.Name = "itmSaveAs"
        '
        'itmPDF
        '
        Me.itmPDF.Caption = "PDF"
        Me.itmPDF.Id = 7
        Me.itmPDF.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.PDF32
        Me.itmPDF.Name = "itmPDF"
        '
        'itmPrintDrop
        '
        Me.itmPrintDrop.ActAsDropDown = True
        Me.itmPrintDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmPrintDrop.Caption = "Print"
        Me.itmPrintDrop.DropDownControl = Me.pmPrint
        Me.itmPrintDrop.Id = 8
        Me.itmPrintDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Print32
        Me.itmPrintDrop.Name = "itmPrintDrop"
        '
        'pmPrint
        '
        Me.pmPrint.ItemLinks.Add(Me.itmPrint)
        Me.pmPrint.ItemLinks.Add(Me.itmPrintPreview)
        Me.pmPrint.Name = "pmPrint"
        Me.pmPrint.Ribbon = Me.RibbonControl
        '
        'itmPrint
        '
        Me.itmPrint.Caption = "Print"
        Me.itmPrint.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Print16
        Me.itmPrint.Id = 9
        Me.itmPrint.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Print32
        Me.itmPrint.Name = "itmPrint"
        '
        'itmPrintPreview
        '
        Me.itmPrintPreview.Caption = "Print Preview"
        Me.itmPrintPreview.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.PrintPreview16
        Me.itmPrintPreview.Id = 10
        Me.itmPrintPreview.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.PrintPreview32
        Me.itmPrintPreview.Name = "itmPrintPreview"
        '
        'itmDelete
        '
        Me.itmDelete.Caption = "Delete"
        Me.itmDelete.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Delete16
        Me.itmDelete.Id = 11
        Me.itmDelete.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Delete32
        Me.itmDelete.Name = "itmDelete"
        '
        'itmClose
        '
        Me.itmClose.Caption = "Close"
        Me.itmClose.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Close16
        Me.itmClose.Id = 12
        Me.itmClose.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Close32
        Me.itmClose.Name = "itmClose"
        '
        'itmPaste
        '
        Me.itmPaste.Caption = "Paste"
        Me.itmPaste.Id = 13
        Me.itmPaste.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Paste32
        Me.itmPaste.Name = "itmPaste"
        '
        'itmCut
        '
        Me.itmCut.Caption = "Cut"
        Me.itmCut.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.cut16
        Me.itmCut.Id = 14
        Me.itmCut.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.cut32
        Me.itmCut.Name = "itmCut"
        '
        'itmCopy
        '
        Me.itmCopy.Caption = "Copy"
        Me.itmCopy.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Copy16
        Me.itmCopy.Id = 15
        Me.itmCopy.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Copy32
        Me.itmCopy.Name = "itmCopy"
        '
        'itmSelectAll
        '
        Me.itmSelectAll.Caption = "Select All"
        Me.itmSelectAll.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.SelectAll16
        Me.itmSelectAll.Id = 16
        Me.itmSelectAll.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.SelectAll32
        Me.itmSelectAll.Name = "itmSelectAll"
        '
        'itmUndo
        '
        Me.itmUndo.Caption = "Undo"
        Me.itmUndo.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Undo16
        Me.itmUndo.Id = 17
        Me.itmUndo.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Undo32
        Me.itmUndo.Name = "itmUndo"
        '
        'itmRedo
        '
        Me.itmRedo.Caption = "Redo"
        Me.itmRedo.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Redo16
        Me.itmRedo.Id = 18
        Me.itmRedo.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Redo32
        Me.itmRedo.Name = "itmRedo"
        '
        'itmFindDrop
        '
        Me.itmFindDrop.ActAsDropDown = True
        Me.itmFindDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmFindDrop.Caption = "Find"
        Me.itmFindDrop.DropDownControl = Me.pmFind
        Me.itmFindDrop.Id = 19
        Me.itmFindDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Find32
        Me.itmFindDrop.Name = "itmFindDrop"
        '
        'pmFind
        '
        Me.pmFind.ItemLinks.Add(Me.itmFind)
        Me.pmFind.ItemLinks.Add(Me.itmReplace)
        Me.pmFind.Name = "pmFind"
        Me.pmFind.Ribbon = Me.RibbonControl
        '
        'itmFind
        '
        Me.itmFind.Caption = "Find"
        Me.itmFind.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Find16
        Me.itmFind.Id = 20
        Me.itmFind.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Find32
        Me.itmFind.Name = "itmFind"
        '
        'itmReplace
        '
        Me.itmReplace.Caption = "Replace"
        Me.itmReplace.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Search16
        Me.itmReplace.Id = 21
        Me.itmReplace.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Search32
        Me.itmReplace.Name = "itmReplace"
        '
        'itmBold
        '
        Me.itmBold.Caption = "Bold"
        Me.itmBold.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Bold
        Me.itmBold.Id = 22
        Me.itmBold.Name = "itmBold"
        '
        'itmItalic
        '
        Me.itmItalic.Caption = "Italic"
        Me.itmItalic.Id = 23
        Me.itmItalic.Name = "itmItalic"
        '
        'itmUnderline
        '
        Me.itmUnderline.Caption = "Underline"
        Me.itmUnderline.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Underline16
        Me.itmUnderline.Id = 24
        Me.itmUnderline.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Underline
        Me.itmUnderline.Name = "itmUnderline"
        '
        'itmFontProperties
        '
        Me.itmFontProperties.Caption = "Font Properties"
        Me.itmFontProperties.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.font16
        Me.itmFontProperties.Id = 25
        Me.itmFontProperties.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.font32
        Me.itmFontProperties.Name = "itmFontProperties"
        '
        'rgbiFont
        '
        Me.rgbiFont.Caption = "Font"
        GalleryItemGroup6.Caption = "Fonts"
        Me.rgbiFont.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup6})
        Me.rgbiFont.GalleryDropDown = Me.gddFont
        Me.rgbiFont.Id = 75
        Me.rgbiFont.Name = "rgbiFont"
        '
        'gddFont
        '
        GalleryItemGroup1.Caption = "Fonts"
        Me.gddFont.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1})
        Me.gddFont.Name = "gddFont"
        Me.gddFont.Ribbon = Me.RibbonControl
        '
        'rgbiFontColor
        '
        Me.rgbiFontColor.Caption = "Font Color"
        GalleryItemGroup7.Caption = "Web Colors"
        Me.rgbiFontColor.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup7})
        Me.rgbiFontColor.GalleryDropDown = Me.gddFontColor
        Me.rgbiFontColor.Id = 76
        Me.rgbiFontColor.Name = "rgbiFontColor"
        '
        'gddFontColor
        '
        GalleryItemGroup2.Caption = "Web Colors"
        GalleryItemGroup3.Caption = "System Colors"
        Me.gddFontColor.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup2, GalleryItemGroup3})
        Me.gddFontColor.Name = "gddFontColor"
        Me.gddFontColor.Ribbon = Me.RibbonControl
        '
        'rgbiFontBackground
        '
        Me.rgbiFontBackground.Caption = "Text Back Color"
        GalleryItemGroup8.Caption = "Web Colors"
        Me.rgbiFontBackground.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup8})
        Me.rgbiFontBackground.GalleryDropDown = Me.gddFontBackground
        Me.rgbiFontBackground.Id = 77
        Me.rgbiFontBackground.Name = "rgbiFontBackground"
        '
        'gddFontBackground
        '
        GalleryItemGroup4.Caption = "Web Colors"
        GalleryItemGroup5.Caption = "System Colors"
        Me.gddFontBackground.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup4, GalleryItemGroup5})
        Me.gddFontBackground.Name = "gddFontBackground"
        Me.gddFontBackground.Ribbon = Me.RibbonControl
        '
        'itmAlignLeft
        '
        Me.itmAlignLeft.Caption = "Align Left"
        Me.itmAlignLeft.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.AlignLeft
        Me.itmAlignLeft.Id = 26
        Me.itmAlignLeft.Name = "itmAlignLeft"
        '
        'itmAlignCenter
        '
        Me.itmAlignCenter.Caption = "Align Center"
        Me.itmAlignCenter.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.AlignCenter
        Me.itmAlignCenter.Id = 27
        Me.itmAlignCenter.Name = "itmAlignCenter"
        '
        'itmAlignRight
        '
        Me.itmAlignRight.Caption = "Align Right"
        Me.itmAlignRight.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.AlignRight
        Me.itmAlignRight.Id = 28
        Me.itmAlignRight.Name = "itmAlignRight"
        '
        'itmBullets
        '
        Me.itmBullets.Caption = "Bullets"
        Me.itmBullets.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Bullets
        Me.itmBullets.Id = 29
        Me.itmBullets.Name = "itmBullets"
        '
        'itmBulletsNumber
        '
        Me.itmBulletsNumber.Caption = "Bullets Number"
        Me.itmBulletsNumber.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.BulletsNumber
        Me.itmBulletsNumber.Id = 30
        Me.itmBulletsNumber.Name = "itmBulletsNumber"
        '
        'itmInsertPage
        '
        Me.itmInsertPage.Caption = "Insert Page"
        Me.itmInsertPage.Id = 31
        Me.itmInsertPage.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Add32
        Me.itmInsertPage.Name = "itmInsertPage"
        '
        'itmImage
        '
        Me.itmImage.Caption = "Image"
        Me.itmImage.Id = 32
        Me.itmImage.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Image32
        Me.itmImage.Name = "itmImage"
        '
        'itmHyperLink
        '
        Me.itmHyperLink.Caption = "Hyper Link"
        Me.itmHyperLink.Id = 33
        Me.itmHyperLink.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Hyperlink32
        Me.itmHyperLink.Name = "itmHyperLink"
        '
        'itmTextFrame
        '
        Me.itmTextFrame.Caption = "Text Frame"
        Me.itmTextFrame.Id = 34
        Me.itmTextFrame.Name = "itmTextFrame"
        '
        'itmHeader
        '
        Me.itmHeader.Caption = "Header"
        Me.itmHeader.Id = 35
        Me.itmHeader.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Header32
        Me.itmHeader.Name = "itmHeader"
        '
        'itmFooter
        '
        Me.itmFooter.Caption = "Footer"
        Me.itmFooter.Id = 36
        Me.itmFooter.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Footer32
        Me.itmFooter.Name = "itmFooter"
        '
        'itmPageNumbers
        '
        Me.itmPageNumbers.Caption = "Page Numbers"
        Me.itmPageNumbers.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.PageNum16
        Me.itmPageNumbers.Id = 37
        Me.itmPageNumbers.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.PageNum32
        Me.itmPageNumbers.Name = "itmPageNumbers"
        '
        'itmTableInsertDrop
        '
        Me.itmTableInsertDrop.ActAsDropDown = True
        Me.itmTableInsertDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmTableInsertDrop.Caption = "Table"
        Me.itmTableInsertDrop.DropDownControl = Me.pmTableInsert
        Me.itmTableInsertDrop.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Table16
        Me.itmTableInsertDrop.Id = 38
        Me.itmTableInsertDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Table32
        Me.itmTableInsertDrop.Name = "itmTableInsertDrop"
        '
        'pmTableInsert
        '
        Me.pmTableInsert.ItemLinks.Add(Me.itmTableInsert)
        Me.pmTableInsert.ItemLinks.Add(Me.itmTableColumnLeft, True)
        Me.pmTableInsert.ItemLinks.Add(Me.itmTableColumnRight)
        Me.pmTableInsert.ItemLinks.Add(Me.itmTableRowAbove, True)
        Me.pmTableInsert.ItemLinks.Add(Me.itmTableRowBelow)
        Me.pmTableInsert.Name = "pmTableInsert"
        Me.pmTableInsert.Ribbon = Me.RibbonControl
        '
        'itmTableInsert
        '
        Me.itmTableInsert.Caption = "Insert Table"
        Me.itmTableInsert.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Table16
        Me.itmTableInsert.Id = 39
        Me.itmTableInsert.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Table32
        Me.itmTableInsert.Name = "itmTableInsert"
        '
        'itmTableColumnLeft
        '
        Me.itmTableColumnLeft.Caption = "Column Left"
        Me.itmTableColumnLeft.Id = 40
        Me.itmTableColumnLeft.Name = "itmTableColumnLeft"
        '
        'itmTableColumnRight
        '
        Me.itmTableColumnRight.Caption = "Column Right"
        Me.itmTableColumnRight.Id = 41
        Me.itmTableColumnRight.Name = "itmTableColumnRight"
        '
        'itmTableRowAbove
        '
        Me.itmTableRowAbove.Caption = "Row Above"
        Me.itmTableRowAbove.Id = 42
        Me.itmTableRowAbove.Name = "itmTableRowAbove"
        '
        'itmTableRowBelow
        '
        Me.itmTableRowBelow.Caption = "Row Below"
        Me.itmTableRowBelow.Id = 43
        Me.itmTableRowBelow.Name = "itmTableRowBelow"
        '
        'itmTableDeleteDrop
        '
        Me.itmTableDeleteDrop.ActAsDropDown = True
        Me.itmTableDeleteDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmTableDeleteDrop.Caption = "Delete"
        Me.itmTableDeleteDrop.DropDownControl = Me.pmTableDelete
        Me.itmTableDeleteDrop.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Delete16
        Me.itmTableDeleteDrop.Id = 44
        Me.itmTableDeleteDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Delete32
        Me.itmTableDeleteDrop.Name = "itmTableDeleteDrop"
        '
        'pmTableDelete
        '
        Me.pmTableDelete.ItemLinks.Add(Me.itmTableDelete)
        Me.pmTableDelete.ItemLinks.Add(Me.itmDeleteTableColumn)
        Me.pmTableDelete.ItemLinks.Add(Me.itmDeleteTableRows)
        Me.pmTableDelete.Name = "pmTableDelete"
        Me.pmTableDelete.Ribbon = Me.RibbonControl
        '
        'itmTableDelete
        '
        Me.itmTableDelete.Caption = "Delete Table"
        Me.itmTableDelete.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Delete16
        Me.itmTableDelete.Id = 45
        Me.itmTableDelete.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Delete32
        Me.itmTableDelete.Name = "itmTableDelete"
        '
        'itmDeleteTableColumn
        '
        Me.itmDeleteTableColumn.Caption = "Delete Column"
        Me.itmDeleteTableColumn.Id = 46
        Me.itmDeleteTableColumn.Name = "itmDeleteTableColumn"
        '
        'itmDeleteTableRows
        '
        Me.itmDeleteTableRows.Caption = "Delete Rows"
        Me.itmDeleteTableRows.Id = 47
        Me.itmDeleteTableRows.Name = "itmDeleteTableRows"
        '
        'itmTableSplitDrop
        '
        Me.itmTableSplitDrop.ActAsDropDown = True
        Me.itmTableSplitDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmTableSplitDrop.Caption = "Split"
        Me.itmTableSplitDrop.DropDownControl = Me.pmTableSplit
        Me.itmTableSplitDrop.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSplit16
        Me.itmTableSplitDrop.Id = 48
        Me.itmTableSplitDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSplit32
        Me.itmTableSplitDrop.Name = "itmTableSplitDrop"
        '
        'pmTableSplit
        '
        Me.pmTableSplit.ItemLinks.Add(Me.itmTableSplitAbove)
        Me.pmTableSplit.ItemLinks.Add(Me.itmTableSplitBelow)
        Me.pmTableSplit.Name = "pmTableSplit"
        Me.pmTableSplit.Ribbon = Me.RibbonControl
        '
        'itmTableSplitAbove
        '
        Me.itmTableSplitAbove.Caption = "Split Above"
        Me.itmTableSplitAbove.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSplit16
        Me.itmTableSplitAbove.Id = 49
        Me.itmTableSplitAbove.Name = "itmTableSplitAbove"
        '
        'itmTableSplitBelow
        '
        Me.itmTableSplitBelow.Caption = "Split Below"
        Me.itmTableSplitBelow.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSplit16
        Me.itmTableSplitBelow.Id = 50
        Me.itmTableSplitBelow.Name = "itmTableSplitBelow"
        '
        'itmTableSelectDrop
        '
        Me.itmTableSelectDrop.ActAsDropDown = True
        Me.itmTableSelectDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmTableSelectDrop.Caption = "Select"
        Me.itmTableSelectDrop.DropDownControl = Me.pmTableSelect
        Me.itmTableSelectDrop.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSelect16
        Me.itmTableSelectDrop.Id = 51
        Me.itmTableSelectDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSelect32
        Me.itmTableSelectDrop.Name = "itmTableSelectDrop"
        '
        'pmTableSelect
        '
        Me.pmTableSelect.ItemLinks.Add(Me.itmTableSelect)
        Me.pmTableSelect.ItemLinks.Add(Me.itmTableSelectRow)
        Me.pmTableSelect.ItemLinks.Add(Me.itmTableSelectCell)
        Me.pmTableSelect.Name = "pmTableSelect"
        Me.pmTableSelect.Ribbon = Me.RibbonControl
        '
        'itmTableSelect
        '
        Me.itmTableSelect.Caption = "Select Table"
        Me.itmTableSelect.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSelect16
        Me.itmTableSelect.Id = 52
        Me.itmTableSelect.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableSelect32
        Me.itmTableSelect.Name = "itmTableSelect"
        '
        'itmTableSelectRow
        '
        Me.itmTableSelectRow.Caption = "Select Row"
        Me.itmTableSelectRow.Id = 53
        Me.itmTableSelectRow.Name = "itmTableSelectRow"
        '
        'itmTableSelectCell
        '
        Me.itmTableSelectCell.Caption = "Select Cell"
        Me.itmTableSelectCell.Id = 54
        Me.itmTableSelectCell.Name = "itmTableSelectCell"
        '
        'itmTableGridLines
        '
        Me.itmTableGridLines.Caption = "Grid Lines"
        Me.itmTableGridLines.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableGridlines16
        Me.itmTableGridLines.Id = 55
        Me.itmTableGridLines.Name = "itmTableGridLines"
        '
        'itmTableProperties
        '
        Me.itmTableProperties.Caption = "Table Properties"
        Me.itmTableProperties.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableProperties16
        Me.itmTableProperties.Id = 56
        Me.itmTableProperties.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.TableProperties32
        Me.itmTableProperties.Name = "itmTableProperties"
        '
        'itmParagraphFormat
        '
        Me.itmParagraphFormat.Caption = "Paragraph"
        Me.itmParagraphFormat.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Style16
        Me.itmParagraphFormat.Id = 57
        Me.itmParagraphFormat.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Style32
        Me.itmParagraphFormat.Name = "itmParagraphFormat"
        '
        'itmTabsFormat
        '
        Me.itmTabsFormat.Caption = "Tabs"
        Me.itmTabsFormat.Id = 58
        Me.itmTabsFormat.Name = "itmTabsFormat"
        '
        'itmHeaderFooterFormat
        '
        Me.itmHeaderFooterFormat.Caption = "Header Footer"
        Me.itmHeaderFooterFormat.Id = 59
        Me.itmHeaderFooterFormat.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.PageSettings32
        Me.itmHeaderFooterFormat.Name = "itmHeaderFooterFormat"
        '
        'itmImageFormat
        '
        Me.itmImageFormat.Caption = "Image"
        Me.itmImageFormat.Id = 60
        Me.itmImageFormat.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Image32
        Me.itmImageFormat.Name = "itmImageFormat"
        '
        'itmTextFrameFormat
        '
        Me.itmTextFrameFormat.Caption = "Text Frame"
        Me.itmTextFrameFormat.Id = 61
        Me.itmTextFrameFormat.Name = "itmTextFrameFormat"
        '
        'itmDocViewDrop
        '
        Me.itmDocViewDrop.ActAsDropDown = True
        Me.itmDocViewDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmDocViewDrop.Caption = "Doc View"
        Me.itmDocViewDrop.DropDownControl = Me.pmDocViews
        Me.itmDocViewDrop.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.DocView16
        Me.itmDocViewDrop.Id = 62
        Me.itmDocViewDrop.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.DocView32
        Me.itmDocViewDrop.Name = "itmDocViewDrop"
        '
        'pmDocViews
        '
        Me.pmDocViews.ItemLinks.Add(Me.itmDocViewPage)
        Me.pmDocViews.ItemLinks.Add(Me.itmDocViewNormal)
        Me.pmDocViews.Name = "pmDocViews"
        Me.pmDocViews.Ribbon = Me.RibbonControl
        '
        'itmDocViewPage
        '
        Me.itmDocViewPage.Caption = "Page View"
        Me.itmDocViewPage.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.ViewAll16
        Me.itmDocViewPage.Id = 63
        Me.itmDocViewPage.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.ViewAll32
        Me.itmDocViewPage.Name = "itmDocViewPage"
        '
        'itmDocViewNormal
        '
        Me.itmDocViewNormal.Caption = "Normal View"
        Me.itmDocViewNormal.Id = 64
        Me.itmDocViewNormal.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.View32
        Me.itmDocViewNormal.Name = "itmDocViewNormal"
        '
        'itmZoom
        '
        Me.itmZoom.ActAsDropDown = True
        Me.itmZoom.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmZoom.Caption = "Zoom"
        Me.itmZoom.DropDownControl = Me.pmZoom
        Me.itmZoom.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom.Id = 65
        Me.itmZoom.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom32
        Me.itmZoom.Name = "itmZoom"
        '
        'pmZoom
        '
        Me.pmZoom.ItemLinks.Add(Me.itmZoom25)
        Me.pmZoom.ItemLinks.Add(Me.itmZoom50)
        Me.pmZoom.ItemLinks.Add(Me.itmZoom75)
        Me.pmZoom.ItemLinks.Add(Me.itmZoom100)
        Me.pmZoom.ItemLinks.Add(Me.itmZoom150)
        Me.pmZoom.ItemLinks.Add(Me.itmZoom200)
        Me.pmZoom.ItemLinks.Add(Me.itmZoom300)
        Me.pmZoom.Name = "pmZoom"
        Me.pmZoom.Ribbon = Me.RibbonControl
        '
        'itmZoom25
        '
        Me.itmZoom25.Caption = "25%"
        Me.itmZoom25.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom25.Id = 66
        Me.itmZoom25.Name = "itmZoom25"
        '
        'itmZoom50
        '
        Me.itmZoom50.Caption = "50%"
        Me.itmZoom50.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom50.Id = 67
        Me.itmZoom50.Name = "itmZoom50"
        '
        'itmZoom75
        '
        Me.itmZoom75.Caption = "75%"
        Me.itmZoom75.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom75.Id = 68
        Me.itmZoom75.Name = "itmZoom75"
        '
        'itmZoom100
        '
        Me.itmZoom100.Caption = "100%"
        Me.itmZoom100.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom100.Id = 69
        Me.itmZoom100.Name = "itmZoom100"
        '
        'itmZoom150
        '
        Me.itmZoom150.Caption = "150%"
        Me.itmZoom150.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom150.Id = 70
        Me.itmZoom150.Name = "itmZoom150"
        '
        'itmZoom200
        '
        Me.itmZoom200.Caption = "200%"
        Me.itmZoom200.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom200.Id = 71
        Me.itmZoom200.Name = "itmZoom200"
        '
        'itmZoom300
        '
        Me.itmZoom300.Caption = "300%"
        Me.itmZoom300.Glyph = Global.AlneLio.TigerDoc.My.Resources.Resources.Zoom16
        Me.itmZoom300.Id = 72
        Me.itmZoom300.Name = "itmZoom300"
        '
        'itmSpellCheck
        '
        Me.itmSpellCheck.Caption = "Spell Check"
        Me.itmSpellCheck.Id = 73
        Me.itmSpellCheck.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.spellcheck32
        Me.itmSpellCheck.Name = "itmSpellCheck"
        '
        'itmStatistics
        '
        Me.itmStatistics.Caption = "Statistics"
        Me.itmStatistics.Id = 74
        Me.itmStatistics.LargeGlyph = Global.AlneLio.TigerDoc.My.Resources.Resources.DocStats32
        Me.itmStatistics.Name = "itmStatistics"
        '
        'BarPictureEditItem
        '
        Me.BarPictureEditItem.Edit = Me.pctBanner
        Me.BarPictureEditItem.EditHeight = 100
        Me.BarPictureEditItem.Id = 78
        Me.BarPictureEditItem.Name = "BarPictureEditItem"
        Me.BarPictureEditItem.Width = 300
        '
        'pctBanner
        '
        Me.pctBanner.Name = "pctBanner"
        Me.pctBanner.ShowMenu = False
        Me.pctBanner.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.StretchVertical
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'rbpStyle
        '
        Me.rbpStyle.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rbpFont, Me.rbpFontColor, Me.rbpTextBackColor, Me.RibbonPageGroup6})
        Me.rbpStyle.KeyTip = ""
        Me.rbpStyle.Name = "rbpStyle"
        Me.rbpStyle.Text = "Style"
        '
        'rbpFont
        '
        Me.rbpFont.ItemLinks.Add(Me.rgbiFont)
        Me.rbpFont.ItemLinks.Add(Me.itmBold)
        Me.rbpFont.ItemLinks.Add(Me.itmItalic)
        Me.rbpFont.ItemLinks.Add(Me.itmUnderline)
        Me.rbpFont.ItemLinks.Add(Me.itmFontProperties)
        Me.rbpFont.KeyTip = ""
        Me.rbpFont.Name = "rbpFont"
        Me.rbpFont.Text = "Font"
        '
        'rbpFontColor
        '
        Me.rbpFontColor.ItemLinks.Add(Me.rgbiFontColor)
        Me.rbpFontColor.KeyTip = ""
        Me.rbpFontColor.Name = "rbpFontColor"
        Me.rbpFontColor.Text = "Font Color"
        '
        'rbpTextBackColor
        '
        Me.rbpTextBackColor.ItemLinks.Add(Me.rgbiFontBackground)
        Me.rbpTextBackColor.KeyTip = ""
        Me.rbpTextBackColor.Name = "rbpTextBackColor"
        Me.rbpTextBackColor.Text = "Text Back Color"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.itmAlignLeft)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.itmAlignCenter)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.itmAlignRight)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.itmBullets, True)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.itmBulletsNumber)
        Me.RibbonPageGroup6.KeyTip = ""
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.ShowCaptionButton = False
        Me.RibbonPageGroup6.Text = "Paragraph"
        '
        'rbpInsert
        '
        Me.rbpInsert.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup7, Me.RibbonPageGroup8, Me.RibbonPageGroup10, Me.RibbonPageGroup3})
        Me.rbpInsert.KeyTip = ""
        Me.rbpInsert.Name = "rbpInsert"
        Me.rbpInsert.Text = "Insert"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.itmInsertPage)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.itmImage)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.itmHyperLink)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.itmTextFrame)
        Me.RibbonPageGroup7.KeyTip = ""
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.ShowCaptionButton = False
        Me.RibbonPageGroup7.Text = "Insert"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.itmHeader)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.itmFooter)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.itmPageNumbers)
        Me.RibbonPageGroup8.KeyTip = ""
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.ShowCaptionButton = False
        Me.RibbonPageGroup8.Text = "Header and Footer"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.itmTableInsertDrop)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.itmTableDeleteDrop)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.itmTableSplitDrop)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.itmTableSelectDrop)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.itmTableGridLines, True)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.itmTableProperties)
        Me.RibbonPageGroup10.KeyTip = ""
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.ShowCaptionButton = False
        Me.RibbonPageGroup10.Text = "Table"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmParagraphFormat)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmTabsFormat)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmHeaderFooterFormat)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmImageFormat)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmTextFrameFormat)
        Me.RibbonPageGroup3.KeyTip = ""
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.ShowCaptionButton = False
        Me.RibbonPageGroup3.Text = "Format"
        '
        'rbpDocument
        '
        Me.rbpDocument.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgDocument, Me.rpgEdit, Me.RibbonPageGroup2, Me.RibbonPageGroup4})
        Me.rbpDocument.KeyTip = ""
        Me.rbpDocument.Name = "rbpDocument"
        Me.rbpDocument.Text = "Document"
        '
        'rpgDocument
        '
        Me.rpgDocument.ItemLinks.Add(Me.itmNewDrop)
        Me.rpgDocument.ItemLinks.Add(Me.itmOpen)
        Me.rpgDocument.ItemLinks.Add(Me.itmSaveDrop)
        Me.rpgDocument.ItemLinks.Add(Me.itmPrintDrop)
        Me.rpgDocument.ItemLinks.Add(Me.itmPDF)
        Me.rpgDocument.ItemLinks.Add(Me.itmDelete, True)
        Me.rpgDocument.ItemLinks.Add(Me.itmClose)
        Me.rpgDocument.KeyTip = ""
        Me.rpgDocument.Name = "rpgDocument"
        Me.rpgDocument.ShowCaptionButton = False
        Me.rpgDocument.Text = "Document"
        '
        'rpgEdit
        '
        Me.rpgEdit.ItemLinks.Add(Me.itmPaste)
        Me.rpgEdit.ItemLinks.Add(Me.itmCut)
        Me.rpgEdit.ItemLinks.Add(Me.itmCopy)
        Me.rpgEdit.ItemLinks.Add(Me.itmSelectAll)
        Me.rpgEdit.ItemLinks.Add(Me.itmUndo, True)
        Me.rpgEdit.ItemLinks.Add(Me.itmRedo)
        Me.rpgEdit.ItemLinks.Add(Me.itmFindDrop, True)
        Me.rpgEdit.KeyTip = ""
        Me.rpgEdit.Name = "rpgEdit"
        Me.rpgEdit.Text = "Edit"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmDocViewDrop)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmZoom)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "View"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.itmSpellCheck)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.itmStatistics)
        Me.RibbonPageGroup4.KeyTip = ""
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.ShowCaptionButton = False
        Me.RibbonPageGroup4.Text = "Tools"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 727)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(1200, 23)
        '
        'ppcColor
        '
        Me.ppcColor.Location = New System.Drawing.Point(0, 0)
        Me.ppcColor.Name = "ppcColor"
        Me.ppcColor.Size = New System.Drawing.Size(258, 200)
        Me.ppcColor.TabIndex = 3
        '
        'ClientPanel
        '
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Controls.Add(Me.TextControl)
        Me.ClientPanel.Controls.Add(Me.RulerBar2)
        Me.ClientPanel.Controls.Add(Me.RulerBar1)
        Me.ClientPanel.Controls.Add(Me.StatusBar1)
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 149)
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(1200, 578)
        Me.ClientPanel.TabIndex = 2
        '
        'TextControl
        '
        Me.TextControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextControl.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl.Location = New System.Drawing.Point(20, 20)
        Me.TextControl.Name = "TextControl"
        Me.TextControl.Size = New System.Drawing.Size(1180, 536)
        Me.TextControl.TabIndex = 0
        '
        'RulerBar1
        '
        Me.RulerBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerBar1.Location = New System.Drawing.Point(0, 0)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(1200, 20)
        Me.RulerBar1.TabIndex = 1
        '
        'RulerBar2
        '
        Me.RulerBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RulerBar2.Location = New System.Drawing.Point(0, 20)
        Me.RulerBar2.Name = "RulerBar2"
        Me.RulerBar2.Size = New System.Drawing.Size(20, 536)
        Me.RulerBar2.TabIndex = 2
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 556)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(1200, 22)
        Me.StatusBar1.TabIndex = 3
        '
        'frmDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 750)
        Me.Controls.Add(Me.ClientPanel)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Name = "frmDocument"
        Me.Ribbon = Me.RibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "Document"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmTableInsert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmTableDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmTableSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmTableSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmDocViews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gddFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gddFontColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gddFontBackground, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Protected WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Protected WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Protected WithEvents rgbiFont As DevExpress.XtraBars.RibbonGalleryBarItem
    Protected WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents gddFont As DevExpress.XtraBars.Ribbon.GalleryDropDown
    Protected WithEvents rbpStyle As DevExpress.XtraBars.Ribbon.RibbonPage
    Protected WithEvents rbpFont As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents rbpFontColor As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents gddFontColor As DevExpress.XtraBars.Ribbon.GalleryDropDown
    Protected WithEvents RulerBar1 As TXTextControl.RulerBar
    Protected WithEvents itmNewDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmSaveDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmPrintDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmDelete As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmPaste As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmCut As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmCopy As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmSelectAll As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmFindDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents rpgEdit As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents rbpInsert As DevExpress.XtraBars.Ribbon.RibbonPage
    Protected WithEvents itmNew As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmNewTemplate As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmPrint As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmPrintPreview As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmSave As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmSaveAs As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents pmNew As DevExpress.XtraBars.PopupMenu
    Protected WithEvents pmSave As DevExpress.XtraBars.PopupMenu
    Protected WithEvents pmPrint As DevExpress.XtraBars.PopupMenu
    Protected WithEvents itmRedo As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmUndo As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmBold As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmItalic As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmUnderline As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents itmAlignLeft As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmAlignCenter As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmAlignRight As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmBullets As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmBulletsNumber As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents itmOpen As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents pmFind As DevExpress.XtraBars.PopupMenu
    Protected WithEvents itmFind As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmReplace As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents rbpTextBackColor As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents itmInsertPage As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableInsertDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmHeader As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmFooter As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmImage As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmHyperLink As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents gddFontBackground As DevExpress.XtraBars.Ribbon.GalleryDropDown
    Protected WithEvents itmPageNumbers As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents rpgDocument As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents ppcColor As DevExpress.XtraBars.PopupControlContainer
    Private WithEvents rgbiFontBackground As DevExpress.XtraBars.RibbonGalleryBarItem
    Protected WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Protected WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Protected WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Protected WithEvents itmDocViewDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents pmDocViews As DevExpress.XtraBars.PopupMenu
    Protected WithEvents itmDocViewPage As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmDocViewNormal As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTextFrame As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableDeleteDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableSplitDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableSelectDrop As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableGridLines As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableProperties As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents pmTableInsert As DevExpress.XtraBars.PopupMenu
    Protected WithEvents itmTableInsert As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableColumnLeft As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents pmTableDelete As DevExpress.XtraBars.PopupMenu
    Protected WithEvents pmTableSplit As DevExpress.XtraBars.PopupMenu
    Protected WithEvents pmTableSelect As DevExpress.XtraBars.PopupMenu
    Protected WithEvents itmTableColumnRight As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableRowAbove As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableRowBelow As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableDelete As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmDeleteTableColumn As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmDeleteTableRows As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableSplitAbove As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableSplitBelow As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableSelect As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableSelectRow As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTableSelectCell As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmParagraphFormat As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTabsFormat As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents itmHeaderFooterFormat As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmImageFormat As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmTextFrameFormat As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmSpellCheck As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Protected WithEvents SpellCheck As C1.Win.C1Spell.C1Spell
    Protected WithEvents Thesaurus As C1.Win.C1Thesaurus.C1Thesaurus
    Protected WithEvents itmPDF As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmClose As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmStatistics As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmZoom As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents rbpDocument As DevExpress.XtraBars.Ribbon.RibbonPage
    Protected WithEvents pmZoom As DevExpress.XtraBars.PopupMenu
    Protected WithEvents itmZoom25 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmZoom50 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmZoom75 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmZoom100 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmZoom150 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmZoom200 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmZoom300 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents itmFontProperties As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents StatusBar1 As TXTextControl.StatusBar
    Protected WithEvents RulerBar2 As TXTextControl.RulerBar
    Protected WithEvents BannerTimer As System.Windows.Forms.Timer
    Protected WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Protected WithEvents BarPictureEditItem As DevExpress.XtraBars.BarEditItem
    Protected WithEvents pctBanner As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Protected Friend WithEvents TextControl As TXTextControl.TextControl
    Protected WithEvents rgbiFontColor As DevExpress.XtraBars.RibbonGalleryBarItem
End Class
