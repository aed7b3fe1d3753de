''' <summary>
''' Asks where page numbers go (header or footer), in which numbering, and with which texts:
''' FirstText before the number ("Page ") and SecondText before the page count ("of").
''' </summary>
Public Class dlgPageNumbers
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' Index 1 is "Footer" and index 0 is "Arabic", so a fresh dialog starts with both lists
        ' selected and their properties do not return Nothing.
        cboPlacement.SelectedIndex = 1
        cboNumberType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns the list item text itself, "Header" or "Footer", so renaming an item changes what is
    ''' returned.
    ''' </summary>
    Public ReadOnly Property PlacementType() As String
        Get
            Return CStr(cboPlacement.SelectedItem)
        End Get
    End Property

    ''' <summary>
    ''' One of the five item names, such as "SmallRoman", exactly as written in the list.
    ''' </summary>
    Public ReadOnly Property NumberType() As String
        Get
            Return CStr(cboNumberType.SelectedItem)
        End Get
    End Property

    Public ReadOnly Property FirstText() As String
        Get
            Return txtFirstText.Text
        End Get
    End Property

    ''' <summary>
    ''' Defaults to "of" with no surrounding spaces, unlike FirstText's default "Page ", which ends
    ''' in a space.
    ''' </summary>
    Public ReadOnly Property SecondText() As String
        Get
            Return txtSecondText.Text
        End Get
    End Property

    Private Sub InitializeComponent()
        Me.lblPlacement = New System.Windows.Forms.Label
        Me.cboPlacement = New System.Windows.Forms.ComboBox
        Me.lblNumberType = New System.Windows.Forms.Label
        Me.cboNumberType = New System.Windows.Forms.ComboBox
        Me.lblFirstText = New System.Windows.Forms.Label
        Me.txtFirstText = New System.Windows.Forms.TextBox
        Me.lblSecondText = New System.Windows.Forms.Label
        Me.txtSecondText = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblPlacement
        '
        Me.lblPlacement.Location = New System.Drawing.Point(12, 15)
        Me.lblPlacement.Name = "lblPlacement"
        Me.lblPlacement.Size = New System.Drawing.Size(100, 18)
        Me.lblPlacement.TabIndex = 0
        Me.lblPlacement.Text = "Placement:"
        '
        'cboPlacement
        '
        Me.cboPlacement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlacement.Items.AddRange(New Object() {"Header", "Footer"})
        Me.cboPlacement.Location = New System.Drawing.Point(118, 12)
        Me.cboPlacement.Name = "cboPlacement"
        Me.cboPlacement.Size = New System.Drawing.Size(150, 21)
        Me.cboPlacement.TabIndex = 1
        '
        'lblNumberType
        '
        Me.lblNumberType.Location = New System.Drawing.Point(12, 42)
        Me.lblNumberType.Name = "lblNumberType"
        Me.lblNumberType.Size = New System.Drawing.Size(100, 18)
        Me.lblNumberType.TabIndex = 2
        Me.lblNumberType.Text = "Number format:"
        '
        'cboNumberType
        '
        Me.cboNumberType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNumberType.Items.AddRange(New Object() {"Arabic", "SmallRoman", "LargeRoman", "Letters", "CapitalLetters"})
        Me.cboNumberType.Location = New System.Drawing.Point(118, 39)
        Me.cboNumberType.Name = "cboNumberType"
        Me.cboNumberType.Size = New System.Drawing.Size(150, 21)
        Me.cboNumberType.TabIndex = 3
        '
        'lblFirstText
        '
        Me.lblFirstText.Location = New System.Drawing.Point(12, 69)
        Me.lblFirstText.Name = "lblFirstText"
        Me.lblFirstText.Size = New System.Drawing.Size(100, 18)
        Me.lblFirstText.TabIndex = 4
        Me.lblFirstText.Text = "Text before:"
        '
        'txtFirstText
        '
        Me.txtFirstText.Location = New System.Drawing.Point(118, 66)
        Me.txtFirstText.Name = "txtFirstText"
        Me.txtFirstText.Size = New System.Drawing.Size(150, 20)
        Me.txtFirstText.TabIndex = 5
        Me.txtFirstText.Text = "Page "
        '
        'lblSecondText
        '
        Me.lblSecondText.Location = New System.Drawing.Point(12, 95)
        Me.lblSecondText.Name = "lblSecondText"
        Me.lblSecondText.Size = New System.Drawing.Size(100, 18)
        Me.lblSecondText.TabIndex = 6
        Me.lblSecondText.Text = "Text before count:"
        '
        'txtSecondText
        '
        Me.txtSecondText.Location = New System.Drawing.Point(118, 92)
        Me.txtSecondText.Name = "txtSecondText"
        Me.txtSecondText.Size = New System.Drawing.Size(150, 20)
        Me.txtSecondText.TabIndex = 7
        Me.txtSecondText.Text = "of"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(112, 126)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(193, 126)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'dlgPageNumbers
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(280, 161)
        Me.Controls.Add(Me.lblPlacement)
        Me.Controls.Add(Me.cboPlacement)
        Me.Controls.Add(Me.lblNumberType)
        Me.Controls.Add(Me.cboNumberType)
        Me.Controls.Add(Me.lblFirstText)
        Me.Controls.Add(Me.txtFirstText)
        Me.Controls.Add(Me.lblSecondText)
        Me.Controls.Add(Me.txtSecondText)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPageNumbers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Page Numbers"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblPlacement As System.Windows.Forms.Label
    Friend WithEvents cboPlacement As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumberType As System.Windows.Forms.Label
    Friend WithEvents cboNumberType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFirstText As System.Windows.Forms.Label
    Friend WithEvents txtFirstText As System.Windows.Forms.TextBox
    Friend WithEvents lblSecondText As System.Windows.Forms.Label
    Friend WithEvents txtSecondText As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
