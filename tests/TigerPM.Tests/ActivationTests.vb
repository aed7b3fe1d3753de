Imports System.IO
Imports AlneLio.Company.EntityClasses
Imports AlneLio.Rebrander.Data.EntityClasses

''' <summary>
''' TigerPM's activation check on a fresh act.tgr: the trial, and an activation the account service refuses.
''' </summary>
Public Class ActivationTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts without act.tgr. Connections
    ''' are closed before the delete so that none of them still holds the file.
    ''' </summary>
    Public Sub New()
        ActivationData.CloseAllConnections()
        If File.Exists(ActivationData.DataPath) Then File.Delete(ActivationData.DataPath)
    End Sub

    ''' <summary>
    ''' Runs one activation check and answers every window it shows. The dlgActivation window gets
    ''' the e-mail in its first TextBox and closes with the given choice; any other window closes
    ''' with OK. The shown windows' captions come back through the ByRef argument.
    ''' </summary>
    Private Shared Function Check(ByVal email As String, ByVal choice As DialogResult, ByRef captions As List(Of String)) As Boolean
        Using driver As New DialogDriver(Function(f)
                                             If TypeOf f Is dlgActivation Then
                                                 f.Controls.OfType(Of TextBox)().First().Text = email
                                                 Return choice
                                             End If
                                             Return DialogResult.OK
                                         End Function)
            ' As in the program, the activation worker reports its end to this (the windows') thread.
            Dim previous As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
            ' The previous context is put back so that later code on this thread keeps its own.
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            Check = New Activation().CheckActivationStatus(ModuleEntity.ModuleTypes.TigerPM)
            Threading.SynchronizationContext.SetSynchronizationContext(previous)
            captions = driver.Captions
            ' Lets the closed windows finish here, as the program's next message loop would, not in the next test.
            For i As Integer = 1 To 10
                ' About 200 ms of message pumping and waiting.
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Next
        End Using
    End Function

    ''' <summary>
    ''' Reads TigerPM's stored record again from act.tgr, so the result shows what was saved rather
    ''' than what is in memory.
    ''' </summary>
    Private Shared Function TrialUsesLeft() As String
        Dim stored As New ActivationEntity(ModuleEntity.GetModuleName(ModuleEntity.ModuleTypes.TigerPM))
        ActivationData.GetEntity(stored)
        Return New Encrypt().Decrypt(stored.Activationtp)
    End Function

    ''' <summary>
    ''' Choosing Ignore takes the trial. Each check lowers the saved count by one, from 21 to 20,
    ''' and the count survives a fresh read.
    ''' </summary>
    <Fact>
    Public Sub TrialCountsDownAndPersists()
        Dim captions As List(Of String) = Nothing
        Assert.True(Check("", DialogResult.Ignore, captions))
        Assert.Equal({"Software Activation", "Trial Period"}, captions)
        Assert.Equal("21", TrialUsesLeft())
        Assert.True(Check("", DialogResult.Ignore, captions))
        Assert.Equal("20", TrialUsesLeft())
    End Sub

    ''' <summary>
    ''' The record is written directly with a count of "0". The check must then fail with "Trial
    ''' Ended" and leave the count at "0" rather than lowering it.
    ''' </summary>
    <Fact>
    Public Sub TrialAtZeroIsRefused()
        Dim stored As New ActivationEntity(ModuleEntity.GetModuleName(ModuleEntity.ModuleTypes.TigerPM))
        ActivationData.CreateDatabase()
        stored.Activationt = New Encrypt().b("Trial")
        stored.Activationtp = New Encrypt().b("0")
        Assert.True(ActivationData.SaveEntity(stored))
        Dim captions As List(Of String) = Nothing
        Assert.False(Check("", DialogResult.Ignore, captions))
        Assert.Contains("Trial Ended", captions)
        Assert.Equal("0", TrialUsesLeft())
    End Sub

    <Fact>
    Public Sub ActivationIsRefused()
        Dim captions As List(Of String) = Nothing
        Assert.False(Check("", DialogResult.OK, captions))
        ' Captions is overwritten here, so the next assertion applies only to the refused address.
        ' No trial record is written, so the count reads "".
        Assert.False(Check("customer@example.com", DialogResult.OK, captions))
        Assert.Contains("Activation Error", captions)
        Assert.Equal("", TrialUsesLeft())
    End Sub

    <Fact>
    Public Sub CancelEndsTheCheck()
        Dim captions As List(Of String) = Nothing
        ' Cancel in the activation window ends the check with False.
        Assert.False(Check("", DialogResult.Cancel, captions))
    End Sub

End Class
