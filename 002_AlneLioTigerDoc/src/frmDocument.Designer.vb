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
