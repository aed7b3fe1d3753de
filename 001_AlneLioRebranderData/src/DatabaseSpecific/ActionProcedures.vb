Namespace DatabaseSpecific
''' <summary>Class which holds enum types for action stored procedures.</summary>
Public Class ActionProcedures

	''' <summary>
	''' The constructor is private, so code outside this class cannot create an instance; it only
	''' groups procedure types.
	''' </summary>
	Private Sub New()
	End Sub

End Class
End Namespace
