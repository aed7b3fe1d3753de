' Document form with its New toolbar items hidden. Saving runs a callback registered through
' SetOkClick when one is set, and falls back to Save As otherwise.
Imports TD = AlneLio.TigerDoc
Public Class frmDescription
  Inherits TD.frmDocument
  Sub New()
    InitializeComponent()
    Me.NewInvisible()
  End Sub


  Private Ok_Clicked As OkClicked

  Delegate Sub OkClicked(ByVal sender As Object)
  Sub SetOkClick(ByVal item As OkClicked)
    Ok_Clicked = item
  End Sub
  Sub NewInvisible()
    Me.itmNewDrop.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
    Me.itmNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
  End Sub
  Protected Overrides Sub FileSave()
    If Not Ok_Clicked Is Nothing Then
      ' The callback receives this form as its sender.
      Ok_Clicked(Me)
    Else : FileHandler1.FileSaveAs()
    End If
  End Sub
End Class
