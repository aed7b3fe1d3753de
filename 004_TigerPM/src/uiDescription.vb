Imports TXTextControl
Public Class uiDescription


    ''' <summary>
    ''' Creates the text control's handle now, before the panel is first shown.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TextControl1.CreateControl()

    End Sub


#Region "text on GroupControl Text Header and Edit Content"
    Public Sub SetGroupText(ByVal text As String)
        GroupControl1.Text = text
    End Sub


    ''' <summary>
    ''' Represent the description of the project is in the TextControl in Text. data will be saved as rich text
    ''' </summary>
    Public Sub SetTextControlText(ByVal text As String)
        TextControl1.Load(text, StringStreamType.RichTextFormat)
    End Sub

    Public Function GetTextControlText() As String
        Dim Desc As String = ""

        ' Save fills Desc in place with RTF.
        TextControl1.Save(Desc, StringStreamType.RichTextFormat)
        Return Desc
    End Function

    Private Sub Ok_Clicked(ByVal sender As Object)
        Dim frm As frmDescription = CType(sender, frmDescription)
        SetTextControlText(frm.GetDocumentText)
        frm = Nothing
    End Sub

    ''' <summary>
    ''' The editor opens modeless; its OK callback writes the edited text back into this panel.
    ''' </summary>
    Public Sub OpenDetails()
        Dim frm As New frmDescription
        frm.SetOkClick(AddressOf Ok_Clicked)
        frm.Text = GroupControl1.Text

        frm.Show()
        If GetTextControlText() <> "" Then
            frm.SetDocumentText(GetTextControlText)
        End If
    End Sub


    Public Sub DeleteDetails()
        TextControl1.Text = ""
    End Sub

    Public Sub PrintDetails()

        ' The group header text names the print job.
        TextControl1.Print(GroupControl1.Text)
    End Sub
#End Region

End Class
