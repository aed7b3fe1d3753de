Imports TXTextControl

''' <summary>
''' Inserts a hypertext link at the input position of tx: the text shown and the address it leads to.
''' The selected text, if any, is offered as the link text and is replaced by the link.
''' </summary>
Public Class dlgHyperLink
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form loads: Load reads its selection and OK adds the link to it.
    ''' </summary>
    Public tx As TXTextControl.TextControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub dlgHyperLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With nothing selected this is empty, so the link text box starts blank.
        txtLinkText.Text = tx.Selection.Text
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        tx.HypertextLinks.Add(New HypertextLink(txtLinkText.Text, txtAddress.Text))
    End Sub

    Private Sub InitializeComponent()
        Me.lblLinkText = New System.Windows.Forms.Label
        Me.txtLinkText = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblLinkText
        '
        Me.lblLinkText.Location = New System.Drawing.Point(12, 15)
        Me.lblLinkText.Name = "lblLinkText"
        Me.lblLinkText.Size = New System.Drawing.Size(80, 18)
        Me.lblLinkText.TabIndex = 0
        Me.lblLinkText.Text = "Text:"
        '
        'txtLinkText
        '
        Me.txtLinkText.Location = New System.Drawing.Point(98, 12)
        Me.txtLinkText.Name = "txtLinkText"
        Me.txtLinkText.Size = New System.Drawing.Size(274, 20)
        Me.txtLinkText.TabIndex = 1
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(12, 41)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(80, 18)
        Me.lblAddress.TabIndex = 2
        Me.lblAddress.Text = "Address:"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(98, 38)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(274, 20)
        Me.txtAddress.TabIndex = 3
        Me.txtAddress.Text = "http://"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(216, 72)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'dlgHyperLink
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 107)
        Me.Controls.Add(Me.lblLinkText)
        Me.Controls.Add(Me.txtLinkText)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgHyperLink"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hyperlink"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblLinkText As System.Windows.Forms.Label
    Friend WithEvents txtLinkText As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
