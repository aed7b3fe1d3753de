<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProjectGantChart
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
        Me.UiProjectGantChart1 = New TigerPM.uiProjectGantChart
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.UiProjectGantChart1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 143)
        Me.ClientPanel.Size = New System.Drawing.Size(745, 439)
        '
        'UiProjectGantChart1
        '
        Me.UiProjectGantChart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiProjectGantChart1.Location = New System.Drawing.Point(0, 0)
        Me.UiProjectGantChart1.Name = "UiProjectGantChart1"
        Me.UiProjectGantChart1.Size = New System.Drawing.Size(745, 439)
        Me.UiProjectGantChart1.TabIndex = 0
        '
        'dlgProjectGantChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(745, 607)
        Me.Name = "dlgProjectGantChart"
        Me.Text = "Projects"
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiProjectGantChart1 As TigerPM.uiProjectGantChart
End Class
