''' <summary>
''' Answers the modal windows (message boxes and dialogs) that a job opens, as a user would, so that
''' the tests run unattended. Each window is handed once to the answer function, which fills it in and
''' returns the DialogResult that closes it; the captions seen are kept in order.
''' </summary>
Friend Class DialogDriver
    Implements IDisposable

    Private WithEvents Tick As New Timer()
    Private ReadOnly Answer As Func(Of Form, DialogResult)
    Private ReadOnly Handled As New HashSet(Of Form)
    Public ReadOnly Captions As New List(Of String)

    Public Sub New(ByVal answer As Func(Of Form, DialogResult))
        Me.Answer = answer
        Tick.Interval = 100
        Tick.Start()
    End Sub

    Private Sub Tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If f.Modal AndAlso f.Visible AndAlso Handled.Add(f) Then
                Captions.Add(f.Text)
                f.DialogResult = Answer(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Dispose()
    End Sub

End Class
