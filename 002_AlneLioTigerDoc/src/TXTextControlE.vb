' User control holding a lookup-edit field; its document view method and its layout handler have
' empty bodies.
Imports TXTextControl

Imports System.Windows.Forms
Imports DevExpress.XtraBars

Partial Public Class TXTextControlE
    Inherits DevExpress.XtraEditors.XtraUserControl

    Dim CTigerDoc As WaveLookupControlEdit


    Public Sub DocView(ByVal ResNr As Integer, photo As Boolean)

    End Sub

    Private Sub TXTextControlE_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout

    End Sub
End Class
