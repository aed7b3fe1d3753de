Imports System
Imports AlneLio.Rebrander.Data.EntityClasses
Imports AlneLio.Company.EntityClasses
Imports System.IO.Ports
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Drawing.Bitmap
Imports System.Net.Mail
Imports SD.LLBLGen.Pro.ORMSupportClasses

''' <summary>
''' Decides whether a software module may run by reading an activation record from a local data
''' store, and activates online when needed. CheckActivationStatus loads or creates the record for
''' the module type, decrypts its type field, and then either allows the run or sends the user to
''' OpenActivationDialog. That dialog either starts the background worker, which activates by email
''' against a web service, or uses up one trial run. The worker writes the activation fields and
''' saves the record locally, and it sends the customer's reduced install count back to the service.
''' Its result reaches the dialog through the shared ActivationSuccess field, so CurrentModuleType
''' and ActivationInfo must be set by CheckActivationStatus before either runs.
''' </summary>
Public Class Activation
  Private WithEvents GetCustomer As New BackgroundWorker
  Private Customer As New CustomerEntity
  Private CustomerEmail As String
  Private XML As String
  Private ActivationInfo As ActivationEntity
  Private CurrentModuleType As ModuleEntity.ModuleTypes
  Private ActivationSuccess As Boolean = False
  Private crypt As New Encrypt
  Private Progress As New dlgProgress
  Public Shared Function StartPath() As String
    Return AppDomain.CurrentDomain.BaseDirectory
  End Function
  ''' <summary>
  ''' Fills a new record keyed by module name from the data store; on a load exception it shows the
  ''' error and returns Nothing instead of throwing.
  ''' </summary>
  Private Function GetActivationModule(ByVal modulename As String) As ActivationEntity
    Dim xx As New ActivationEntity(modulename)
    Try
      ActivationData.GetEntity(xx)
      Return xx
    Catch ex As Exception
      XtraMessageBox.Show(ex.ToString, "Activation Load Error")
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' OK with a blank email returns False without contacting the service. OK with an email hands it
  ''' to the worker through CustomerEmail and returns ActivationSuccess as the worker sets it.
  ''' Cancel returns False.
  ''' </summary>
  Private Function OpenActivationDialog() As Boolean
    Dim form As New dlgActivation
    Select Case form.ShowDialog
      Case DialogResult.OK
        If form.txtEmail.Text = "" Then Return False
        CustomerEmail = form.txtEmail.Text
        GetCustomer.RunWorkerAsync()
        Progress.ProgressText = "Please wait while we activate your software."
        Progress.StartProgress()
        Return ActivationSuccess
      Case DialogResult.Ignore    'Trial Period
        ' Trial runs left start at 22 when no count is stored, so the first trial run reports and
        ' saves 21; once the saved count is 0 the trial is refused.
        Dim num As Integer = 22
        If crypt.Decrypt(ActivationInfo.Activationtp) <> "" Then num = Convert.ToInt32(crypt.Decrypt(ActivationInfo.Activationtp))
        If num = 0 Then
          XtraMessageBox.Show("Sorry but your trial period is over", "Trial Ended", _
         MessageBoxButtons.OK, MessageBoxIcon.Information)
          Return False
        Else
          num = num - 1
          XtraMessageBox.Show("You have can use this software " & num.ToString & " more times before your Trial ends", "Trial Period", _
         MessageBoxButtons.OK, MessageBoxIcon.Information)
          ' The reduced count is written back right away, so each trial choice uses up one run.
          ActivationInfo.Activationtp = crypt.b(num.ToString)
          ActivationData.SaveEntity(ActivationInfo)
          Return True
        End If
      Case DialogResult.Cancel
        Return False
      Case Else
        form.Dispose()
    End Select


  End Function
  ''' <summary>
  ''' Creates the data store file when it is absent, then chooses a path from the decrypted
  ''' Activationt value.
  ''' </summary>
  Public Function CheckActivationStatus(ByVal value As ModuleEntity.ModuleTypes) As Boolean

    If Not System.IO.File.Exists(ActivationData.DataPath) Then
      ActivationData.CreateDatabase()
    End If
    CurrentModuleType = value
    ActivationInfo = GetActivationModule(ModuleEntity.GetModuleName(CurrentModuleType))
    ' With no stored record a fresh one is built for this module; it is not saved here.
    If ActivationInfo.IsNew = True Then
      ActivationInfo = New ActivationEntity(ModuleEntity.GetModuleName(CurrentModuleType))
    End If
    Dim activationtype As String = crypt.Decrypt(ActivationInfo.Activationt)
    Select Case activationtype
      Case "Monthly"
        ' For Monthly, Activatione holds the due date rather than an email; once today is past
        ' that date the user must activate again, and the dialog's result becomes the return
        ' value.
        Dim nextpayment As DateTime = Convert.ToDateTime(crypt.Decrypt(ActivationInfo.Activatione))
        If DateTime.Today > nextpayment Then
          XtraMessageBox.Show("Your next monthly payment is due.  If you already made your payment please activate using the email address you used to purchase.", "Monthly Payment Due", _
      MessageBoxButtons.OK, MessageBoxIcon.Error)
          Return OpenActivationDialog()
        End If
        Return True
      Case "Paid"
        Return True
      Case Else   'Trial or not set
        Dim email As String = crypt.Decrypt(ActivationInfo.Activatione)

        ' An empty type is set to Trial only in memory; it is persisted by a later SaveEntity.
        If activationtype = "" Then
          ActivationInfo.Activationt = crypt.b("Trial")
        End If

        If email = "" Then
          Return OpenActivationDialog()
        Else
          Return True
        End If
    End Select


  End Function
  Private Sub StopProgress()
    Progress.Close()
  End Sub
  Private Sub UpdateProgress(ByVal Message As String)
    Progress.ProgressText = Message
  End Sub
  ''' <summary>
  ''' Runs on the worker thread and asks the service for customer XML by email; an empty reply means
  ''' the email was not found.
  ''' </summary>
  Private Sub GetCustomer_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles GetCustomer.DoWork
    Dim service As New tigeraccount.TigerAccountService
    Try
      'Get Entity from Webservice
      XML = service.ActivateCustomer(CustomerEmail)
      If XML = "" Then
        XtraMessageBox.Show("Email not found", "Activation Error", _
      MessageBoxButtons.OK, MessageBoxIcon.Error)
        ActivationSuccess = False
        Exit Sub
      End If
      Customer.ReadXml(XML)
      ' Only the module whose name matches the activation module name for CurrentModuleType is
      ' handled, and the first match ends the worker through Exit Sub.
      For Each [Module] As ModuleEntity In Customer.Module
        If [Module].ModuleName = ModuleEntity.GetActivationModule(CurrentModuleType) Then
          Select Case [Module].PurchaseType
            Case "Paid"
              ' Zero installs left stops activation before any field is changed.
              If [Module].InstallAmount = 0 Then
                XtraMessageBox.Show("Install Amount Error.  Please contact support@vendor.example", "Activation Error", _
       MessageBoxButtons.OK, MessageBoxIcon.Error)
                ActivationSuccess = False
                Exit Sub
              End If
              ActivationInfo.Activationt = crypt.b("Paid")
              ActivationInfo.Activatione = crypt.b(CustomerEmail)
              [Module].InstallAmount -= 1
            Case "Monthly"
              If [Module].InstallAmount = 0 Then
                XtraMessageBox.Show("Install Amount Error.  Please contact support@vendor.example", "Activation Error", _
       MessageBoxButtons.OK, MessageBoxIcon.Error)
                ActivationSuccess = False
                Exit Sub
              End If
              ActivationInfo.Activationt = crypt.b("Monthly")
              ' The due date stored is one month after the module's NextPayment, so a NextPayment
              ' on the 10th stores the 10th of the following month for CheckActivationStatus to
              ' compare.
              ActivationInfo.Activatione = crypt.b(Convert.ToString(DateAdd(DateInterval.Month, 1, [Module].NextPayment)))
              [Module].InstallAmount -= 1
            Case Else
              XtraMessageBox.Show("Account Error. Please Contact Customer Support", "Activation Error", _
   MessageBoxButtons.OK, MessageBoxIcon.Error)
              ActivationSuccess = True
          End Select
          ' The record is saved locally before the remote update, so the local activation is kept
          ' even when SaveCustomer fails.
          ActivationInfo.Activationm = crypt.b(ModuleEntity.GetActivationModule(CurrentModuleType))
          [Module].LastInstallDate = DateTime.Now
          'Save Activation in Dat
          ActivationData.SaveEntity(ActivationInfo)
          'Update Webservice Install Count
          XML = ""
          ' The customer goes back to the service with the reduced InstallAmount and the new
          ' LastInstallDate.
          Customer.WriteXml(XmlFormatAspect.Compact, XML)

          If service.SaveCustomer(XML) = True Then
            XtraMessageBox.Show("Software Activated Successfully", "Activation Confirmation", _
         MessageBoxButtons.OK, MessageBoxIcon.Information)
            ActivationSuccess = True
          Else
            XtraMessageBox.Show("Activation error on vendor.example", "Activation Error", _
    MessageBoxButtons.OK, MessageBoxIcon.Error)
            ActivationSuccess = False
          End If
          Exit Sub
        End If
      Next
      ' Reached only when no module matched, since every matching path exits earlier.
      If ActivationSuccess = False Then
        XtraMessageBox.Show("Activation error on vendor.example", "Activation Error", _
      MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
    Catch ex As Exception
      XtraMessageBox.Show("Activation error on vendor.example", "Activation Error", _
      MessageBoxButtons.OK, MessageBoxIcon.Error)
      ActivationSuccess = False
    End Try


  End Sub

  ''' <summary>
  ''' Closes the progress dialog started in OpenActivationDialog once the worker ends, whatever the
  ''' outcome.
  ''' </summary>
  Private Sub GetCustomer_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles GetCustomer.RunWorkerCompleted
    StopProgress()
  End Sub

End Class
