''' <summary>
''' Asks to activate the software with the e-mail address of the purchase, or to use the trial
''' </summary>
Public Class dlgActivation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are created where they are declared, so the constructor only sets their text,
    ''' bounds and results.
    ''' </summary>
    Friend WithEvents txtEmail As New TextBox()
    Friend WithEvents btnActivate As New Button()
    Friend WithEvents btnTrial As New Button()
    Friend WithEvents btnCancel As New Button()
    Private lblEmail As New Label()

    Public Sub New()
        Me.Text = "Software Activation"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(380, 110)
        lblEmail.Text = "E-mail address used to purchase:"
        lblEmail.SetBounds(12, 12, 356, 20)
        txtEmail.SetBounds(12, 35, 356, 20)
        btnActivate.Text = "Activate"
        ' Each button's DialogResult closes the modal dialog and reports the choice to the caller:
        ' OK for Activate, Ignore for Trial, Cancel for Cancel. No click handlers are needed.
        btnActivate.DialogResult = DialogResult.OK
        btnActivate.SetBounds(112, 72, 80, 26)
        btnTrial.Text = "Trial"
        btnTrial.DialogResult = DialogResult.Ignore
        btnTrial.SetBounds(200, 72, 80, 26)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(288, 72, 80, 26)
        Me.Controls.AddRange(New Control() {lblEmail, txtEmail, btnActivate, btnTrial, btnCancel})
        ' Enter acts as Activate and Escape as Cancel. Closing with the title-bar button also
        ' gives Cancel.
        Me.AcceptButton = btnActivate
        Me.CancelButton = btnCancel
    End Sub

End Class
