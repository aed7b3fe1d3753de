<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgChart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgChart))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.itmSaveDrop = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmExportExcel = New DevExpress.XtraBars.BarButtonItem
        Me.itmExportPDF = New DevExpress.XtraBars.BarButtonItem
        Me.itmExportHTML = New DevExpress.XtraBars.BarButtonItem
        Me.itmExportMHT = New DevExpress.XtraBars.BarButtonItem
        Me.itmPrintDrop = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmPrint = New DevExpress.XtraBars.BarButtonItem
        Me.itmPrintPreview = New DevExpress.XtraBars.BarButtonItem
        Me.itmClose = New DevExpress.XtraBars.BarButtonItem
        Me.rbpHome = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonKeyTip = ""
        Me.RibbonControl.ApplicationIcon = My.Resources.Resources.TigerBlue32
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.itmSaveDrop, Me.itmPrintDrop, Me.itmClose, Me.itmExportExcel, Me.itmExportPDF, Me.itmExportHTML, Me.itmExportMHT, Me.itmPrint, Me.itmPrintPreview})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 9
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rbpHome})
        Me.RibbonControl.SelectedPage = Me.rbpHome
        Me.RibbonControl.Size = New System.Drawing.Size(745, 143)
        '
        'itmSaveDrop
        '
        Me.itmSaveDrop.ActAsDropDown = True
        Me.itmSaveDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmSaveDrop.Caption = "Save As"
        Me.itmSaveDrop.DropDownControl = Me.PopupMenu1
        Me.itmSaveDrop.Id = 0
        Me.itmSaveDrop.LargeGlyph = My.Resources.Resources.SaveAs32
        Me.itmSaveDrop.Name = "itmSaveDrop"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.ItemLinks.Add(Me.itmExportExcel)
        Me.PopupMenu1.ItemLinks.Add(Me.itmExportPDF)
        Me.PopupMenu1.ItemLinks.Add(Me.itmExportHTML)
        Me.PopupMenu1.ItemLinks.Add(Me.itmExportMHT)
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.RibbonControl
        '
        'itmExportExcel
        '
        Me.itmExportExcel.Caption = "Excel"
        Me.itmExportExcel.Glyph = My.Resources.Resources.excelfile16
        Me.itmExportExcel.Id = 3
        Me.itmExportExcel.LargeGlyph = My.Resources.Resources.Save32
        Me.itmExportExcel.Name = "itmExportExcel"
        '
        'itmExportPDF
        '
        Me.itmExportPDF.Caption = "PDF"
        Me.itmExportPDF.Glyph = My.Resources.Resources.PDF16
        Me.itmExportPDF.Id = 4
        Me.itmExportPDF.Name = "itmExportPDF"
        '
        'itmExportHTML
        '
        Me.itmExportHTML.Caption = "HTML"
        Me.itmExportHTML.Glyph = My.Resources.Resources.HTMLfile16
        Me.itmExportHTML.Id = 5
        Me.itmExportHTML.Name = "itmExportHTML"
        '
        'itmExportMHT
        '
        Me.itmExportMHT.Caption = "MHT"
        Me.itmExportMHT.Glyph = My.Resources.Resources.MHTFile16
        Me.itmExportMHT.Id = 6
        Me.itmExportMHT.Name = "itmExportMHT"
        '
        'itmPrintDrop
        '
        Me.itmPrintDrop.ActAsDropDown = True
        Me.itmPrintDrop.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmPrintDrop.Caption = "Print"
        Me.itmPrintDrop.DropDownControl = Me.PopupMenu2
        Me.itmPrintDrop.Id = 1
        Me.itmPrintDrop.LargeGlyph = My.Resources.Resources.Print32
        Me.itmPrintDrop.Name = "itmPrintDrop"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.ItemLinks.Add(Me.itmPrint)
        Me.PopupMenu2.ItemLinks.Add(Me.itmPrintPreview)
        Me.PopupMenu2.Name = "PopupMenu2"
        Me.PopupMenu2.Ribbon = Me.RibbonControl
        '
        'itmPrint
        '
        Me.itmPrint.Caption = "Print"
        Me.itmPrint.Glyph = My.Resources.Resources.Print16
        Me.itmPrint.Id = 7
        Me.itmPrint.Name = "itmPrint"
        '
        'itmPrintPreview
        '
        Me.itmPrintPreview.Caption = "Print Preview"
        Me.itmPrintPreview.Glyph = My.Resources.Resources.PrintPreview16
        Me.itmPrintPreview.Id = 8
        Me.itmPrintPreview.Name = "itmPrintPreview"
        '
        'itmClose
        '
        Me.itmClose.Caption = "Close"
        Me.itmClose.Id = 2
        Me.itmClose.LargeGlyph = My.Resources.Resources.Close32
        Me.itmClose.Name = "itmClose"
        '
        'rbpHome
        '
        Me.rbpHome.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.rbpHome.KeyTip = ""
        Me.rbpHome.Name = "rbpHome"
        Me.rbpHome.Text = "Home"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmSaveDrop)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmPrintDrop)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmClose)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 582)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(745, 25)
        '
        'ClientPanel
        '
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 143)
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(745, 439)
        Me.ClientPanel.TabIndex = 2
        '
        'dlgChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 607)
        Me.Controls.Add(Me.ClientPanel)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlgChart"
        Me.Ribbon = Me.RibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "dlgChart"
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
	Friend WithEvents rbpHome As DevExpress.XtraBars.Ribbon.RibbonPage
	Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
	Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
	Friend WithEvents itmSaveDrop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmPrintDrop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmExportExcel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmExportPDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents itmExportHTML As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmExportMHT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents itmPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmPrintPreview As DevExpress.XtraBars.BarButtonItem
	Protected Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
End Class
