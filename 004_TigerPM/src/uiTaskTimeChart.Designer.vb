<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiTaskTimeChart
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle
        Dim GanttDiagram1 As DevExpress.XtraCharts.GanttDiagram = New DevExpress.XtraCharts.GanttDiagram
        Dim HatchFillOptions1 As DevExpress.XtraCharts.HatchFillOptions = New DevExpress.XtraCharts.HatchFillOptions
        Dim HatchFillOptions2 As DevExpress.XtraCharts.HatchFillOptions
        Dim OverlappedGanttSeriesView1 As DevExpress.XtraCharts.OverlappedGanttSeriesView
        Dim RangeBarSeriesLabel1 As DevExpress.XtraCharts.RangeBarSeriesLabel
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim OverlappedGanttSeriesView2 As DevExpress.XtraCharts.OverlappedGanttSeriesView
        OverlappedGanttSeriesView1 = New DevExpress.XtraCharts.OverlappedGanttSeriesView
        HatchFillOptions2 = New DevExpress.XtraCharts.HatchFillOptions
        RangeBarSeriesLabel1 = New DevExpress.XtraCharts.RangeBarSeriesLabel
        OverlappedGanttSeriesView2 = New DevExpress.XtraCharts.OverlappedGanttSeriesView
        ChartTitle1 = New DevExpress.XtraCharts.ChartTitle
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.ProjecttaskCollection1 = New TigerPM.Data.CollectionClasses.ProjecttaskCollection
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GanttDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappedGanttSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RangeBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappedGanttSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceName = "Light"
        Me.ChartControl1.DataSource = Me.ProjecttaskCollection1
        GanttDiagram1.AxisX.Range.SideMarginsEnabled = True
        GanttDiagram1.AxisY.Label.Angle = 33
        GanttDiagram1.AxisY.Label.Antialiasing = True
        GanttDiagram1.AxisY.Range.SideMarginsEnabled = True
        GanttDiagram1.AxisY.DateTimeOptions.Format = DevExpress.XtraCharts.DateTimeFormat.MonthAndDay
        GanttDiagram1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Hatch
        GanttDiagram1.FillStyle.Options = HatchFillOptions1
        Me.ChartControl1.Diagram = GanttDiagram1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteBaseColorNumber = 2
        Me.ChartControl1.PaletteName = "Equity"
        Series1.Name = "Project Tasks"
        Series1.ArgumentDataMember = "Projecttaskname"
        OverlappedGanttSeriesView1.Border.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        OverlappedGanttSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Hatch
        OverlappedGanttSeriesView1.FillStyle.Options = HatchFillOptions2
        OverlappedGanttSeriesView1.Shadow.Size = 3
        OverlappedGanttSeriesView1.Shadow.Visible = True
        Series1.View = OverlappedGanttSeriesView1
        Series1.ValueDataMembersSerializable = "Projecttaskfromdate;Projecttasktodate"
        Series1.ValueScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        RangeBarSeriesLabel1.Kind = DevExpress.XtraCharts.RangeBarLabelKind.Value2
        RangeBarSeriesLabel1.HiddenSerializableString = "to be serialized"
        Series1.Label = RangeBarSeriesLabel1
        Series1.PointOptionsTypeName = "RangeBarPointOptions"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.ChartControl1.SeriesTemplate.View = OverlappedGanttSeriesView2
        Me.ChartControl1.SeriesTemplate.PointOptionsTypeName = "RangeBarPointOptions"
        Me.ChartControl1.Size = New System.Drawing.Size(617, 528)
        Me.ChartControl1.TabIndex = 0
        ChartTitle1.Text = ""
        Me.ChartControl1.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'ProjecttaskCollection1
        '
        Me.ProjecttaskCollection1.ActiveContext = Nothing
        Me.ProjecttaskCollection1.AllowEdit = True
        Me.ProjecttaskCollection1.AllowNew = True
        Me.ProjecttaskCollection1.AllowRemove = True
        Me.ProjecttaskCollection1.Capacity = 0
        Me.ProjecttaskCollection1.ConcurrencyPredicateFactoryToUse = Nothing
        Me.ProjecttaskCollection1.DoNotPerformAddIfPresent = False
        Me.ProjecttaskCollection1.EntityFactoryToUse = New TigerPM.Data.FactoryClasses.ProjecttaskEntityFactory
        Me.ProjecttaskCollection1.IsReadOnly = False
        Me.ProjecttaskCollection1.MaxNumberOfItemsToReturn = CType(0, Long)
        Me.ProjecttaskCollection1.RemovedEntitiesTracker = Nothing
        Me.ProjecttaskCollection1.SortClauses = Nothing
        Me.ProjecttaskCollection1.SuppressClearInGetMulti = False
        Me.ProjecttaskCollection1.Transaction = Nothing
        '
        'uiTaskTimeChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ChartControl1)
        Me.Name = "uiTaskTimeChart"
        Me.Size = New System.Drawing.Size(617, 528)
        CType(GanttDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappedGanttSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RangeBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappedGanttSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ProjecttaskCollection1 As TigerPM.Data.CollectionClasses.ProjecttaskCollection

End Class
