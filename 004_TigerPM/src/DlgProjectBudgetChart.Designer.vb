<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProjectBudgetChart
    Inherits TigerPM.dlgChart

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
        Me.UiProjectBudgetChart1 = New TigerPM.uiProjectBudgetChart
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.UiProjectBudgetChart1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 143)
        Me.ClientPanel.Size = New System.Drawing.Size(745, 439)
        '
        'UiProjectBudgetChart1
        '
        Me.UiProjectBudgetChart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiProjectBudgetChart1.Location = New System.Drawing.Point(0, 0)
        Me.UiProjectBudgetChart1.Name = "UiProjectBudgetChart1"
        Me.UiProjectBudgetChart1.Size = New System.Drawing.Size(745, 439)
        Me.UiProjectBudgetChart1.TabIndex = 0
        '
        'dlgProjectBudgetChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(745, 607)
        Me.Name = "dlgProjectBudgetChart"
        Me.Text = "Project Budget"
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiProjectBudgetChart1 As TigerPM.uiProjectBudgetChart
End Class
