<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiTaskBudgetChart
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
        Dim SeriesLabel1 As DevExpress.XtraCharts.Pie3DSeriesLabel
        Dim PiePointOptions1 As DevExpress.XtraCharts.PiePointOptions
        Dim PiePointOptions2 As DevExpress.XtraCharts.PiePointOptions
        Dim Pie3DSeriesView1 As DevExpress.XtraCharts.Pie3DSeriesView
        Dim Series1 As DevExpress.XtraCharts.Series
        Dim Pie3DSeriesView2 As DevExpress.XtraCharts.Pie3DSeriesView
        Dim SimpleDiagram3D1 As DevExpress.XtraCharts.SimpleDiagram3D = New DevExpress.XtraCharts.SimpleDiagram3D
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions
        Series1 = New DevExpress.XtraCharts.Series
        Pie3DSeriesView1 = New DevExpress.XtraCharts.Pie3DSeriesView
        SeriesLabel1 = New DevExpress.XtraCharts.Pie3DSeriesLabel
        RectangleGradientFillOptions1 = New DevExpress.XtraCharts.RectangleGradientFillOptions
        PiePointOptions1 = New DevExpress.XtraCharts.PiePointOptions
        PiePointOptions2 = New DevExpress.XtraCharts.PiePointOptions
        Pie3DSeriesView2 = New DevExpress.XtraCharts.Pie3DSeriesView
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.ProjecttaskCollection1 = New TigerPM.Data.CollectionClasses.ProjecttaskCollection
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SimpleDiagram3D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceName = "Gray"
        Me.ChartControl1.DataSource = Me.ProjecttaskCollection1
        SimpleDiagram3D1.RuntimeRotation = True
        SimpleDiagram3D1.RuntimeZooming = True
        SimpleDiagram3D1.RuntimeScrolling = True
        SimpleDiagram3D1.RotationMatrixSerializable = "1;0;0;0;0;0.5;-0.866025403784439;0;0;0.866025403784439;0.5;0;0;0;0;1"
        Me.ChartControl1.Diagram = SimpleDiagram3D1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteBaseColorNumber = 3
        Me.ChartControl1.PaletteName = "Nature Colors"
        Me.ChartControl1.RuntimeSelection = True
        Series1.Name = "BudgetCost"
        Series1.ArgumentDataMember = "Projecttaskname"
        Pie3DSeriesView1.ExplodeMode = DevExpress.XtraCharts.PieExplodeMode.All
        Series1.View = Pie3DSeriesView1
        Series1.ValueDataMembersSerializable = "Projecttaskcost"
        SeriesLabel1.HiddenSerializableString = "to be serialized"
        SeriesLabel1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        SeriesLabel1.FillStyle.Options = RectangleGradientFillOptions1
        Series1.Label = SeriesLabel1
        PiePointOptions1.HiddenSerializableString = "to be serialized"
        PiePointOptions1.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        Series1.PointOptions = PiePointOptions1
        PiePointOptions2.HiddenSerializableString = "to be serialized"
        PiePointOptions2.PointView = DevExpress.XtraCharts.PointView.Values
        Series1.LegendPointOptions = PiePointOptions2
        Series1.SynchronizePointOptions = False
        Series1.PointOptionsTypeName = "PiePointOptions"
        Series1.SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.Ascending
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.ChartControl1.SeriesTemplate.View = Pie3DSeriesView2
        Me.ChartControl1.SeriesTemplate.PointOptionsTypeName = "PiePointOptions"
        Me.ChartControl1.Size = New System.Drawing.Size(635, 536)
        Me.ChartControl1.TabIndex = 0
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
        'uiTaskBudgetChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ChartControl1)
        Me.Name = "uiTaskBudgetChart"
        Me.Size = New System.Drawing.Size(635, 536)
        CType(SimpleDiagram3D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ProjecttaskCollection1 As TigerPM.Data.CollectionClasses.ProjecttaskCollection

End Class
