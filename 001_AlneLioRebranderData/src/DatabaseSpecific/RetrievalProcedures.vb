' Holds no procedures, and its private constructor blocks creating instances elsewhere.
Imports System.Data.SqlClient


Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace DatabaseSpecific
Public Class RetrievalProcedures

	Private Sub New()
	End Sub


End Class
End Namespace
