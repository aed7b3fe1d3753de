Imports System.Collections.Generic
Imports TXTextControl

''' <summary>
''' Shows the texts of the document's headers and footers (page 1 and other pages) and writes back
''' the ones changed here. A kind the document does not have stays disabled.
''' </summary>
Public Class dlgHeaderSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form is shown, because Load and the OK handler both read its headers
    ''' and footers.
    ''' </summary>
    Public tx As TXTextControl.TextControl

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds a fresh map on each call, so Load and OK walk the same four kind-to-box pairs.
    ''' </summary>
    Private Function Boxes() As Dictionary(Of HeaderFooterType, TextBox)
        Dim result As New Dictionary(Of HeaderFooterType, TextBox)
        result.Add(HeaderFooterType.PrimaryHeader, txtHeader)
        result.Add(HeaderFooterType.PrimaryFooter, txtFooter)
        result.Add(HeaderFooterType.FirstHeader, txtFirstHeader)
        result.Add(HeaderFooterType.FirstFooter, txtFirstFooter)
        Return result
    End Function

    Private Sub dlgHeaderSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetItem gives Nothing for a kind the document lacks. That box is then disabled and keeps
        ' empty text, so OK skips it too.
        For Each pair As KeyValuePair(Of HeaderFooterType, TextBox) In Boxes()
            Dim headerFooter As HeaderFooter = tx.HeadersAndFooters.GetItem(pair.Key)
            pair.Value.Enabled = headerFooter IsNot Nothing
            If headerFooter IsNot Nothing Then
                pair.Value.Text = headerFooter.Text
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs before the button's DialogResult closes the form; Cancel writes nothing back.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        For Each pair As KeyValuePair(Of HeaderFooterType, TextBox) In Boxes()
            Dim headerFooter As HeaderFooter = tx.HeadersAndFooters.GetItem(pair.Key)
            ' Only texts that differ from the document are written, and the others are left
            ' untouched.
            If headerFooter IsNot Nothing AndAlso headerFooter.Text <> pair.Value.Text Then
                ' The text is replaced through the selection while the header or footer is active.
                ' Selecting from 0 across its whole current length (12 characters, say) and
                ' setting the selection text replaces all of it; Deactivate then ends editing
                ' there.
                headerFooter.Activate()
                headerFooter.Selection.Start = 0
                headerFooter.Selection.Length = headerFooter.Text.Length
                headerFooter.Selection.Text = pair.Value.Text
                headerFooter.Deactivate()
            End If
        Next
    End Sub

    Private Sub InitializeComponent()
        Me.lblHeader = New System.Windows.Forms.Label
        Me.txtHeader = New System.Windows.Forms.TextBox
        Me.lblFooter = New System.Windows.Forms.Label
        Me.txtFooter = New System.Windows.Forms.TextBox
        Me.lblFirstHeader = New System.Windows.Forms.Label
        Me.txtFirstHeader = New System.Windows.Forms.TextBox
        Me.lblFirstFooter = New System.Windows.Forms.Label
        Me.txtFirstFooter = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Location = New System.Drawing.Point(12, 15)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(110, 18)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Header:"
        '
        'txtHeader
        '
        Me.txtHeader.Location = New System.Drawing.Point(128, 12)
        Me.txtHeader.Name = "txtHeader"
        Me.txtHeader.Size = New System.Drawing.Size(244, 20)
        Me.txtHeader.TabIndex = 1
        '
        'lblFooter
        '
        Me.lblFooter.Location = New System.Drawing.Point(12, 41)
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Size = New System.Drawing.Size(110, 18)
        Me.lblFooter.TabIndex = 2
        Me.lblFooter.Text = "Footer:"
        '
        'txtFooter
        '
        Me.txtFooter.Location = New System.Drawing.Point(128, 38)
        Me.txtFooter.Name = "txtFooter"
        Me.txtFooter.Size = New System.Drawing.Size(244, 20)
        Me.txtFooter.TabIndex = 3
        '
        'lblFirstHeader
        '
        Me.lblFirstHeader.Location = New System.Drawing.Point(12, 67)
        Me.lblFirstHeader.Name = "lblFirstHeader"
        Me.lblFirstHeader.Size = New System.Drawing.Size(110, 18)
        Me.lblFirstHeader.TabIndex = 4
        Me.lblFirstHeader.Text = "First page header:"
        '
        'txtFirstHeader
        '
        Me.txtFirstHeader.Location = New System.Drawing.Point(128, 64)
        Me.txtFirstHeader.Name = "txtFirstHeader"
        Me.txtFirstHeader.Size = New System.Drawing.Size(244, 20)
        Me.txtFirstHeader.TabIndex = 5
        '
        'lblFirstFooter
        '
        Me.lblFirstFooter.Location = New System.Drawing.Point(12, 93)
        Me.lblFirstFooter.Name = "lblFirstFooter"
        Me.lblFirstFooter.Size = New System.Drawing.Size(110, 18)
        Me.lblFirstFooter.TabIndex = 6
        Me.lblFirstFooter.Text = "First page footer:"
        '
        'txtFirstFooter
        '
        Me.txtFirstFooter.Location = New System.Drawing.Point(128, 90)
        Me.txtFirstFooter.Name = "txtFirstFooter"
        Me.txtFirstFooter.Size = New System.Drawing.Size(244, 20)
        Me.txtFirstFooter.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(216, 124)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 124)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'dlgHeaderSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 159)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.txtHeader)
        Me.Controls.Add(Me.lblFooter)
        Me.Controls.Add(Me.txtFooter)
        Me.Controls.Add(Me.lblFirstHeader)
        Me.Controls.Add(Me.txtFirstHeader)
        Me.Controls.Add(Me.lblFirstFooter)
        Me.Controls.Add(Me.txtFirstFooter)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgHeaderSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Header and Footer Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents lblFooter As System.Windows.Forms.Label
    Friend WithEvents txtFooter As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstHeader As System.Windows.Forms.Label
    Friend WithEvents txtFirstHeader As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstFooter As System.Windows.Forms.Label
    Friend WithEvents txtFirstFooter As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
