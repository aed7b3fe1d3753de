' Stand-in for DevExpress.XtraEditors.XtraMessageBox: shows a plain Windows Forms message box.
Namespace DevExpress.XtraEditors

    Public NotInheritable Class XtraMessageBox

        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons)
        End Function

    End Class

End Namespace
