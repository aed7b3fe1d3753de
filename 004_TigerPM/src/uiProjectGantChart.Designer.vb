<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiProjectGantChart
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
        Dim XyDiagram1 As DevExpress.XtraCharts.GanttDiagram = New DevExpress.XtraCharts.GanttDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim OverlappedGanttSeriesView1 As DevExpress.XtraCharts.OverlappedGanttSeriesView = New DevExpress.XtraCharts.OverlappedGanttSeriesView
        Dim PolygonGradientFillOptions1 As DevExpress.XtraCharts.PolygonGradientFillOptions = New DevExpress.XtraCharts.PolygonGradientFillOptions
        Dim HatchFillOptions1 As DevExpress.XtraCharts.HatchFillOptions = New DevExpress.XtraCharts.HatchFillOptions
        Dim RangeBarSeriesLabel1 As DevExpress.XtraCharts.RangeBarSeriesLabel = New DevExpress.XtraCharts.RangeBarSeriesLabel
        Dim RangeBarPointOptions1 As DevExpress.XtraCharts.RangeBarPointOptions = New DevExpress.XtraCharts.RangeBarPointOptions
        Dim OverlappedGanttSeriesView2 As DevExpress.XtraCharts.OverlappedGanttSeriesView = New DevExpress.XtraCharts.OverlappedGanttSeriesView
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.ProjectCollection1 = New TigerPM.Data.CollectionClasses.ProjectCollection
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappedGanttSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RangeBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappedGanttSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceName = "Northern Lights"
        Me.ChartControl1.DataSource = Me.ProjectCollection1
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.Label.Angle = 33
        XyDiagram1.AxisY.Label.Antialiasing = True
        XyDiagram1.AxisY.GridSpacing = 2
        XyDiagram1.AxisY.GridSpacingAuto = False
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.DateTimeOptions.Format = DevExpress.XtraCharts.DateTimeFormat.MonthAndDay
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Series1.Name = "Projects"
        Series1.ArgumentDataMember = "Projectname"
        OverlappedGanttSeriesView1.MaxValueMarker.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        OverlappedGanttSeriesView1.MaxValueMarker.FillStyle.Options = PolygonGradientFillOptions1
        OverlappedGanttSeriesView1.BarWidth = 0.7
        OverlappedGanttSeriesView1.Border.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        OverlappedGanttSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Hatch
        OverlappedGanttSeriesView1.FillStyle.Options = HatchFillOptions1
        OverlappedGanttSeriesView1.Shadow.Visible = True
        Series1.View = OverlappedGanttSeriesView1
        Series1.ValueDataMembersSerializable = "Projectstartdate;Projectcompletiondate"
        Series1.ValueScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        RangeBarSeriesLabel1.Kind = CType(2, DevExpress.XtraCharts.RangeBarLabelKind)
        RangeBarSeriesLabel1.HiddenSerializableString = "to be serialized"
        Series1.Label = RangeBarSeriesLabel1
        RangeBarPointOptions1.HiddenSerializableString = "to be serialized"
        RangeBarPointOptions1.PointView = CType(0, DevExpress.XtraCharts.PointView)
        Series1.LegendPointOptions = RangeBarPointOptions1
        Series1.SynchronizePointOptions = False
        Series1.PointOptionsTypeName = "RangeBarPointOptions"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.ChartControl1.SeriesTemplate.View = OverlappedGanttSeriesView2
        Me.ChartControl1.SeriesTemplate.PointOptionsTypeName = "RangeBarPointOptions"
        Me.ChartControl1.Size = New System.Drawing.Size(642, 543)
        Me.ChartControl1.TabIndex = 0
        '
        'ProjectCollection1
        '
        Me.ProjectCollection1.ActiveContext = Nothing
        Me.ProjectCollection1.AllowEdit = True
        Me.ProjectCollection1.AllowNew = True
        Me.ProjectCollection1.AllowRemove = True
        Me.ProjectCollection1.Capacity = 4
        Me.ProjectCollection1.ConcurrencyPredicateFactoryToUse = Nothing
        Me.ProjectCollection1.DoNotPerformAddIfPresent = False
        Me.ProjectCollection1.EntityFactoryToUse = New TigerPM.Data.FactoryClasses.ProjectEntityFactory
        Me.ProjectCollection1.IsReadOnly = False
        Me.ProjectCollection1.MaxNumberOfItemsToReturn = CType(0, Long)
        Me.ProjectCollection1.RemovedEntitiesTracker = Nothing
        Me.ProjectCollection1.SortClauses = Nothing
        Me.ProjectCollection1.SuppressClearInGetMulti = False
        Me.ProjectCollection1.Transaction = Nothing
        '
        'uiProjectGantChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ChartControl1)
        Me.Name = "uiProjectGantChart"
        Me.Size = New System.Drawing.Size(642, 543)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappedGanttSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RangeBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappedGanttSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ProjectCollection1 As TigerPM.Data.CollectionClasses.ProjectCollection

End Class
