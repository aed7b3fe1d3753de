''' <summary>
''' Shows a message while work runs in the background; closed when the work ends
''' </summary>
Public Class dlgProgress
    Inherits System.Windows.Forms.Form

    Private lblProgress As New Label()
    Private barProgress As New ProgressBar()

    Public Sub New()
        Me.Text = "Please Wait"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ControlBox = False
        Me.ClientSize = New Size(360, 90)
        lblProgress.SetBounds(12, 12, 336, 30)
        barProgress.SetBounds(12, 50, 336, 20)
        barProgress.Style = ProgressBarStyle.Marquee
        Me.Controls.Add(lblProgress)
        Me.Controls.Add(barProgress)
    End Sub

    Public Property ProgressText() As String
        Get
            Return lblProgress.Text
        End Get
        Set(ByVal value As String)
            lblProgress.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the window until Close is called
    ''' </summary>
    Public Sub StartProgress()
        Me.ShowDialog()
    End Sub

End Class
