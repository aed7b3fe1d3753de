<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.itmProjects = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmProjectNew = New DevExpress.XtraBars.BarButtonItem
        Me.itmProjectOpen = New DevExpress.XtraBars.BarButtonItem
        Me.itmProjectDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmChartProjectBudget = New DevExpress.XtraBars.BarButtonItem
        Me.itmChartProjectTimeline = New DevExpress.XtraBars.BarButtonItem
        Me.itmProjectTasks = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.itmTaskNew = New DevExpress.XtraBars.BarButtonItem
        Me.itmTaskOpen = New DevExpress.XtraBars.BarButtonItem
        Me.itmTaskDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmChartTasksBudget = New DevExpress.XtraBars.BarButtonItem
        Me.itmChartTaskTimeline = New DevExpress.XtraBars.BarButtonItem
        Me.itmPrint = New DevExpress.XtraBars.BarButtonItem
        Me.itmClose = New DevExpress.XtraBars.BarButtonItem
        Me.itmPrintPreview = New DevExpress.XtraBars.BarButtonItem
        Me.itmBanner = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        Me.rbpHome = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbpProjects = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl
        Me.UiHome1 = New TigerPM.uiHome
        Me.UiProjects1 = New TigerPM.uiProjectSchedule
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        Me.RibbonControl.ApplicationButtonKeyTip = ""
        Me.RibbonControl.ApplicationIcon = Global.TigerPM.My.Resources.Resources.TigerBlue32
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.itmProjectNew, Me.itmProjectOpen, Me.itmProjectDelete, Me.itmTaskNew, Me.itmTaskOpen, Me.itmTaskDelete, Me.itmClose, Me.itmProjects, Me.itmProjectTasks, Me.itmPrint, Me.itmPrintPreview, Me.itmChartProjectBudget, Me.itmChartProjectTimeline, Me.itmChartTaskTimeline, Me.itmChartTasksBudget, Me.itmBanner})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 16
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rbpHome, Me.rbpProjects})
        Me.RibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1})
        Me.RibbonControl.SelectedPage = Me.rbpProjects
        Me.RibbonControl.Size = New System.Drawing.Size(786, 149)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.itmPrint)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.itmClose, True)
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.BottomPaneControlContainer = Nothing
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmProjects)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmProjectTasks)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmPrint, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmPrintPreview)
        Me.ApplicationMenu1.ItemLinks.Add(Me.itmClose, True)
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.RibbonControl
        Me.ApplicationMenu1.RightPaneControlContainer = Nothing
        Me.ApplicationMenu1.RightPaneWidth = 240
        Me.ApplicationMenu1.ShowRightPane = True
        '
        'itmProjects
        '
        Me.itmProjects.ActAsDropDown = True
        Me.itmProjects.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmProjects.Caption = "Projects"
        Me.itmProjects.Description = "Manage projects"
        Me.itmProjects.DropDownControl = Me.PopupMenu1
        Me.itmProjects.Id = 7
        Me.itmProjects.LargeGlyph = Global.TigerPM.My.Resources.Resources.File32
        Me.itmProjects.Name = "itmProjects"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.ItemLinks.Add(Me.itmProjectNew)
        Me.PopupMenu1.ItemLinks.Add(Me.itmProjectOpen)
        Me.PopupMenu1.ItemLinks.Add(Me.itmProjectDelete)
        Me.PopupMenu1.ItemLinks.Add(Me.itmChartProjectBudget, True)
        Me.PopupMenu1.ItemLinks.Add(Me.itmChartProjectTimeline)
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.RibbonControl
        '
        'itmProjectNew
        '
        Me.itmProjectNew.Caption = "New"
        Me.itmProjectNew.Description = "Create a new project"
        Me.itmProjectNew.Id = 0
        Me.itmProjectNew.LargeGlyph = Global.TigerPM.My.Resources.Resources.New32
        Me.itmProjectNew.Name = "itmProjectNew"
        '
        'itmProjectOpen
        '
        Me.itmProjectOpen.Caption = "Open"
        Me.itmProjectOpen.Description = "Open selected project"
        Me.itmProjectOpen.Id = 1
        Me.itmProjectOpen.LargeGlyph = Global.TigerPM.My.Resources.Resources.Open32
        Me.itmProjectOpen.Name = "itmProjectOpen"
        '
        'itmProjectDelete
        '
        Me.itmProjectDelete.Caption = "Delete"
        Me.itmProjectDelete.Description = "Delete selected project"
        Me.itmProjectDelete.Id = 2
        Me.itmProjectDelete.LargeGlyph = Global.TigerPM.My.Resources.Resources.Delete32
        Me.itmProjectDelete.Name = "itmProjectDelete"
        '
        'itmChartProjectBudget
        '
        Me.itmChartProjectBudget.Caption = "Project Budget Chart"
        Me.itmChartProjectBudget.Description = "Budget chart for all projects"
        Me.itmChartProjectBudget.Id = 11
        Me.itmChartProjectBudget.LargeGlyph = Global.TigerPM.My.Resources.Resources.chart32
        Me.itmChartProjectBudget.Name = "itmChartProjectBudget"
        '
        'itmChartProjectTimeline
        '
        Me.itmChartProjectTimeline.Caption = "Project Timeline Chart"
        Me.itmChartProjectTimeline.Description = "Timeline chart for all projects"
        Me.itmChartProjectTimeline.Id = 12
        Me.itmChartProjectTimeline.LargeGlyph = Global.TigerPM.My.Resources.Resources.chart32
        Me.itmChartProjectTimeline.Name = "itmChartProjectTimeline"
        '
        'itmProjectTasks
        '
        Me.itmProjectTasks.ActAsDropDown = True
        Me.itmProjectTasks.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.itmProjectTasks.Caption = "Project Tasks"
        Me.itmProjectTasks.Description = "Manage individual project tasks"
        Me.itmProjectTasks.DropDownControl = Me.PopupMenu2
        Me.itmProjectTasks.Id = 8
        Me.itmProjectTasks.LargeGlyph = Global.TigerPM.My.Resources.Resources.Closed32
        Me.itmProjectTasks.Name = "itmProjectTasks"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.ItemLinks.Add(Me.itmTaskNew)
        Me.PopupMenu2.ItemLinks.Add(Me.itmTaskOpen)
        Me.PopupMenu2.ItemLinks.Add(Me.itmTaskDelete)
        Me.PopupMenu2.ItemLinks.Add(Me.itmChartTasksBudget, True)
        Me.PopupMenu2.ItemLinks.Add(Me.itmChartTaskTimeline)
        Me.PopupMenu2.Name = "PopupMenu2"
        Me.PopupMenu2.Ribbon = Me.RibbonControl
        '
        'itmTaskNew
        '
        Me.itmTaskNew.Caption = "New"
        Me.itmTaskNew.Description = "Create a new project task"
        Me.itmTaskNew.Id = 3
        Me.itmTaskNew.LargeGlyph = Global.TigerPM.My.Resources.Resources.New32
        Me.itmTaskNew.Name = "itmTaskNew"
        '
        'itmTaskOpen
        '
        Me.itmTaskOpen.Caption = "Open"
        Me.itmTaskOpen.Description = "Open selected project task"
        Me.itmTaskOpen.Id = 4
        Me.itmTaskOpen.LargeGlyph = Global.TigerPM.My.Resources.Resources.Open32
        Me.itmTaskOpen.Name = "itmTaskOpen"
        '
        'itmTaskDelete
        '
        Me.itmTaskDelete.Caption = "Delete"
        Me.itmTaskDelete.Description = "Delete selected project task"
        Me.itmTaskDelete.Id = 5
        Me.itmTaskDelete.LargeGlyph = Global.TigerPM.My.Resources.Resources.Delete32
        Me.itmTaskDelete.Name = "itmTaskDelete"
        '
        'itmChartTasksBudget
        '
        Me.itmChartTasksBudget.Caption = "Project Task Budget"
        Me.itmChartTasksBudget.Description = "Budget chart for all project tasks"
        Me.itmChartTasksBudget.Id = 14
        Me.itmChartTasksBudget.LargeGlyph = Global.TigerPM.My.Resources.Resources.chart32
        Me.itmChartTasksBudget.Name = "itmChartTasksBudget"
        '
        'itmChartTaskTimeline
        '
        Me.itmChartTaskTimeline.Caption = "Project Task Timeline"
        Me.itmChartTaskTimeline.Description = "Timeline chart for all project tasks"
        Me.itmChartTaskTimeline.Id = 13
        Me.itmChartTaskTimeline.LargeGlyph = Global.TigerPM.My.Resources.Resources.chart32
        Me.itmChartTaskTimeline.Name = "itmChartTaskTimeline"
        '
        'itmPrint
        '
        Me.itmPrint.Caption = "Print"
        Me.itmPrint.Description = "Print project schedule"
        Me.itmPrint.Glyph = Global.TigerPM.My.Resources.Resources.Print16
        Me.itmPrint.Id = 9
        Me.itmPrint.LargeGlyph = Global.TigerPM.My.Resources.Resources.Print32
        Me.itmPrint.Name = "itmPrint"
        '
        'itmClose
        '
        Me.itmClose.Caption = "Close"
        Me.itmClose.Description = "Closes software application"
        Me.itmClose.Glyph = Global.TigerPM.My.Resources.Resources.Close16
        Me.itmClose.Id = 6
        Me.itmClose.LargeGlyph = Global.TigerPM.My.Resources.Resources.Close32
        Me.itmClose.Name = "itmClose"
        '
        'itmPrintPreview
        '
        Me.itmPrintPreview.Caption = "Print Preview"
        Me.itmPrintPreview.Description = "Open print preview"
        Me.itmPrintPreview.Glyph = Global.TigerPM.My.Resources.Resources.PrintPreview16
        Me.itmPrintPreview.Id = 10
        Me.itmPrintPreview.LargeGlyph = Global.TigerPM.My.Resources.Resources.PrintPreview32
        Me.itmPrintPreview.Name = "itmPrintPreview"
        '
        'itmBanner
        '
        Me.itmBanner.Edit = Me.RepositoryItemPictureEdit1
        Me.itmBanner.EditHeight = 100
        Me.itmBanner.Id = 15
        Me.itmBanner.Name = "itmBanner"
        Me.itmBanner.Width = 300
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.ShowMenu = False
        Me.RepositoryItemPictureEdit1.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.StretchVertical
        '
        'rbpHome
        '
        Me.rbpHome.KeyTip = ""
        Me.rbpHome.Name = "rbpHome"
        Me.rbpHome.Text = "Home"
        '
        'rbpProjects
        '
        Me.rbpProjects.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup1, Me.RibbonPageGroup3})
        Me.rbpProjects.KeyTip = ""
        Me.rbpProjects.Name = "rbpProjects"
        Me.rbpProjects.Text = "Projects"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmProjectNew)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmProjectOpen)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmProjectDelete)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Projects"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmTaskNew)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmTaskOpen)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmTaskDelete)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Project Tasks"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmBanner)
        Me.RibbonPageGroup3.KeyTip = ""
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.ShowCaptionButton = False
        Me.RibbonPageGroup3.Text = "Click The Image"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 524)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(786, 23)
        '
        'ClientPanel
        '
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Controls.Add(Me.UiHome1)
        Me.ClientPanel.Controls.Add(Me.UiProjects1)
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 149)
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(786, 375)
        Me.ClientPanel.TabIndex = 2
        '
        'UiHome1
        '
        Me.UiHome1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiHome1.Location = New System.Drawing.Point(0, 0)
        Me.UiHome1.Name = "UiHome1"
        Me.UiHome1.Size = New System.Drawing.Size(786, 375)
        Me.UiHome1.TabIndex = 0
        '
        'UiProjects1
        '
        Me.UiProjects1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiProjects1.Location = New System.Drawing.Point(0, 0)
        Me.UiProjects1.Name = "UiProjects1"
        Me.UiProjects1.Size = New System.Drawing.Size(786, 375)
        Me.UiProjects1.TabIndex = 1
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2007 Black"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 547)
        Me.Controls.Add(Me.ClientPanel)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Ribbon = Me.RibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "Tiger Project Manager"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents rbpHome As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rbpProjects As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents itmProjectNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmProjectOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmProjectDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents itmTaskNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmTaskOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmTaskDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents UiProjects1 As TigerPM.uiProjectSchedule
    Friend WithEvents UiHome1 As TigerPM.uiHome
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents itmClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmProjects As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmProjectTasks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents itmPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmPrintPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmChartProjectBudget As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmChartProjectTimeline As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmChartTaskTimeline As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmChartTasksBudget As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmBanner As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
