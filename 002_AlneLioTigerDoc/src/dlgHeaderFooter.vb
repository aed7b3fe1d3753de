''' <summary>
''' Asks for the text of a header or footer. The caller sets the caption and reads txtHeaderFooter.
''' </summary>
Public Class dlgHeaderFooter
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblHeaderFooter = New System.Windows.Forms.Label
        Me.txtHeaderFooter = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblHeaderFooter
        '
        Me.lblHeaderFooter.AutoSize = True
        Me.lblHeaderFooter.Location = New System.Drawing.Point(12, 9)
        Me.lblHeaderFooter.Name = "lblHeaderFooter"
        Me.lblHeaderFooter.Size = New System.Drawing.Size(31, 13)
        Me.lblHeaderFooter.TabIndex = 0
        Me.lblHeaderFooter.Text = "Text:"
        '
        'txtHeaderFooter
        '
        Me.txtHeaderFooter.Location = New System.Drawing.Point(12, 28)
        Me.txtHeaderFooter.Multiline = True
        Me.txtHeaderFooter.Name = "txtHeaderFooter"
        Me.txtHeaderFooter.Size = New System.Drawing.Size(360, 60)
        Me.txtHeaderFooter.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(216, 100)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 100)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'dlgHeaderFooter
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 135)
        Me.Controls.Add(Me.lblHeaderFooter)
        Me.Controls.Add(Me.txtHeaderFooter)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgHeaderFooter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Header"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblHeaderFooter As System.Windows.Forms.Label
    ''' <summary>
    ''' Multiline without AcceptsReturn, so Enter presses OK; Ctrl+Enter inserts a line break.
    ''' </summary>
    Friend WithEvents txtHeaderFooter As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
