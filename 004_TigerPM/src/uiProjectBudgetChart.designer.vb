<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiProjectBudgetChart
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
        Dim SimpleDiagram3D1 As DevExpress.XtraCharts.SimpleDiagram3D = New DevExpress.XtraCharts.SimpleDiagram3D
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim Doughnut3DSeriesView1 As DevExpress.XtraCharts.Doughnut3DSeriesView = New DevExpress.XtraCharts.Doughnut3DSeriesView
        Dim PiePointOptions1 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim Doughnut3DSeriesView2 As DevExpress.XtraCharts.Doughnut3DSeriesView = New DevExpress.XtraCharts.Doughnut3DSeriesView
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.ProjectCollection1 = New TigerPM.Data.CollectionClasses.ProjectCollection
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SimpleDiagram3D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Doughnut3DSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Doughnut3DSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.DataSource = Me.ProjectCollection1
        SimpleDiagram3D1.RuntimeRotation = True
        SimpleDiagram3D1.RuntimeZooming = True
        SimpleDiagram3D1.RuntimeScrolling = True
        SimpleDiagram3D1.RotationMatrixSerializable = "1;0;0;0;0;0.5;-0.866025403784439;0;0;0.866025403784439;0.5;0;0;0;0;1"
        Me.ChartControl1.Diagram = SimpleDiagram3D1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Urban"
        Me.ChartControl1.RuntimeSelection = True
        Series1.Name = "Series 1"
        Series1.ArgumentDataMember = "Projectname"
        Series1.View = Doughnut3DSeriesView1
        Series1.ValueDataMembersSerializable = "Projectbudgetcost"
        PiePointOptions1.HiddenSerializableString = "to be serialized"
        PiePointOptions1.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        Series1.LegendPointOptions = PiePointOptions1
        Series1.SynchronizePointOptions = False
        Series1.PointOptionsTypeName = "PiePointOptions"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.ChartControl1.SeriesTemplate.ArgumentDataMember = "Projectname"
        Me.ChartControl1.SeriesTemplate.View = Doughnut3DSeriesView2
        Me.ChartControl1.SeriesTemplate.PointOptionsTypeName = "PiePointOptions"
        Me.ChartControl1.Size = New System.Drawing.Size(677, 567)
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
        'uiProjectBudgetChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ChartControl1)
        Me.Name = "uiProjectBudgetChart"
        Me.Size = New System.Drawing.Size(677, 567)
        CType(SimpleDiagram3D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Doughnut3DSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Doughnut3DSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ProjectCollection1 As TigerPM.Data.CollectionClasses.ProjectCollection
End Class
