' Stand-in for the vendor's account web service (web reference tigeraccount.TigerAccountService), a licence
' server: it always refuses. No customer is found for any e-mail address and nothing is saved.
Namespace tigeraccount

    Public Class TigerAccountService

        ''' <summary>Returns the customer's XML, or "" when no customer has this e-mail address.</summary>
        Public Function ActivateCustomer(ByVal email As String) As String
            Return ""
        End Function

        ''' <summary>Stores the customer's XML; True when it was saved.</summary>
        Public Function SaveCustomer(ByVal xml As String) As Boolean
            Return False
        End Function

    End Class

End Namespace
