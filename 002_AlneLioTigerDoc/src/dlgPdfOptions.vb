Imports System.IO

''' <summary>
''' Asks where the PDF export is written. OK stores the file name on the FileHandler, whose
''' SavePDF then writes it.
''' </summary>
Public Class dlgPdfOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The FileHandler that the OK button writes to. The caller passes it in and still holds it
    ''' after the dialog closes.
    ''' </summary>
    Private m_FileHandler As FileHandler

    ''' <summary>
    ''' A PdfFileName that is already set wins over the document name. For example, an empty
    ''' PdfFileName with a document named "report.tx" gives "report.pdf". With both names empty the
    ''' box starts blank.
    ''' </summary>
    Public Sub New(ByVal fileHandler As FileHandler)
        InitializeComponent()
        m_FileHandler = fileHandler
        ' The document's own file name, with the PDF extension, is offered first.
        If fileHandler.PdfFileName <> "" Then
            txtFileName.Text = fileHandler.PdfFileName
        ElseIf fileHandler.DocumentFileName <> "" Then
            txtFileName.Text = Path.ChangeExtension(fileHandler.DocumentFileName, ".pdf")
        End If
    End Sub

    ''' <summary>
    ''' The save dialog opens on whatever is typed in the box. Cancelling it leaves the text
    ''' unchanged.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Using dlg As New SaveFileDialog()
            dlg.Filter = "Adobe PDF (*.pdf)|*.pdf"
            dlg.FileName = txtFileName.Text
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtFileName.Text = dlg.FileName
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The text is stored as typed, without any check, so an empty box sets PdfFileName to "". The
    ''' button's DialogResult closes the form after this runs. Cancel stores nothing, so a previous
    ''' PdfFileName survives.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        m_FileHandler.PdfFileName = txtFileName.Text
    End Sub

    Private Sub InitializeComponent()
        Me.lblFileName = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(12, 9)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(48, 13)
        Me.lblFileName.TabIndex = 0
        Me.lblFileName.Text = "PDF file:"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(12, 28)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(279, 20)
        Me.txtFileName.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(297, 26)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Browse..."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(216, 62)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 62)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'dlgPdfOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 97)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPdfOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PDF Export"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
