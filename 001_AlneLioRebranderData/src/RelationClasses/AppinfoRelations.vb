Imports System
Imports System.Collections.Generic
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace RelationClasses
	''' <summary>Implements the relations factory for the entity: Appinfo. </summary>
	Public Class AppinfoRelations


		''' <summary>Returns all relation objects which can be followed starting from this entity.</summary>
		''' <returns>A list of all relations.</returns>
		Public Overridable Function GetAllRelations() As List(Of IEntityRelation)
			' Appinfo has no relations, so callers always get an empty list, never Nothing. Code
			' can iterate it without a null check.
			Dim toReturn As New List(Of IEntityRelation)
			Return toReturn
		End Function

#Region "Meta relations"

	#End Region


	#Region "Constructors"

		''' <summary>CTor</summary>
		Public Sub New()
		End Sub

		''' <summary>Gets the supertype relation for the entity with the specified name. If relation is not present, it will return Nothing</summary>
		Public Overridable Function GetSuperTypeRelation() As IEntityRelation
			' There is no inheritance hierarchy. Both lookups return Nothing whatever name is
			' passed.
			Return Nothing
		End Function
		
		''' <summary>Gets a subtype relation for the entity with the specified name. If relation is not present, it will return Nothing</summary>
		Public Overridable Function GetSubTypeRelation(ByVal subTypeEntityName As String) As IEntityRelation
			Return Nothing
		End Function

		
	#End Region


	End Class
End Namespace
