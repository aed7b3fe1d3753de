' Declares an empty class whose private constructor blocks creating instances outside it.
Option Strict Off
Option Explicit On

Namespace StoredProcedureCallerClasses
Public Class RetrievalProcedures
	Private Sub New()
	End Sub
End Class
End Namespace
