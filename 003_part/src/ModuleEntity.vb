Imports System.Xml.Serialization

Namespace AlneLio.Company.EntityClasses

    ''' <summary>
    ''' A software module of a customer's account, as the account service keeps it
    ''' </summary>
    Public Class ModuleEntity

        ''' <summary>
        ''' The modules that are activated
        ''' </summary>
        Public Enum ModuleTypes
            TigerPM = 0
        End Enum

        Public ModuleName As String = ""
        Public PurchaseType As String = ""
        Public InstallAmount As Integer
        Public NextPayment As DateTime
        Public LastInstallDate As DateTime

        ''' <summary>
        ''' Key of the module's record in the activation database
        ''' </summary>
        Public Shared Function GetModuleName(ByVal value As ModuleTypes) As String
            Return value.ToString()
        End Function

        ''' <summary>
        ''' Name of the module in the customer's account
        ''' </summary>
        Public Shared Function GetActivationModule(ByVal value As ModuleTypes) As String
            Select Case value
                Case ModuleTypes.TigerPM
                    Return "Tiger Project Manager"
            End Select
            Return value.ToString()
        End Function

    End Class

End Namespace
