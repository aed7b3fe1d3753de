Option Strict Off
Option Explicit On

Imports TigerPM.Data.HelperClasses
Imports SD.LLBLGen.Pro.ORMSupportClasses
Namespace RelationClasses
''' <summary>Implements the relations factory for the entity: Projecttask. </summary>
Public Class ProjecttaskRelations
	''' <summary>CTor</summary>
	Public Sub New()
	End Sub

	''' <summary>Gets all relations of the ProjecttaskEntity as a list of IEntityRelation objects.</summary>
	''' <returns>a list of IEntityRelation objects</returns>
	Public Overridable Function GetAllRelations() As List(Of IEntityRelation)
		Dim toReturn As New List(Of IEntityRelation)
		' This is the only relation Projecttask has. A new relation property must also be added
		' here, or GetAllRelations will omit it.
		toReturn.Add(Me.ProjectEntityUsingProjectid)
		Return toReturn
	End Function

	''' <summary>Returns a new IEntityRelation object, between ProjecttaskEntity and ProjectEntity over the m:1 relation they have, using the relation between the fields: Projecttask.Projectid - Project.Projectid</summary>
	Public Overridable ReadOnly Property ProjectEntityUsingProjectid() As IEntityRelation
		Get
			' Each Get builds a new relation object. The task is the start side here, so the flag
			' is False, and only the FK-side inheritance lookup below passes True.
			Dim relation As IEntityRelation = New EntityRelation(RelationType.ManyToOne, "Project", False)
			' The Project field stays first even from the task side, matching the pair order in
			' ProjectRelations.
			relation.AddEntityFieldPair(ProjectFields.Projectid, ProjecttaskFields.Projectid)
			relation.InheritanceInfoPkSideEntity = InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("ProjectEntity", False)
			relation.InheritanceInfoFkSideEntity = InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("ProjecttaskEntity", True)
			Return relation
		End Get
	End Property

	''' <summary>Stub for getting a subtype relation, does nothing for entities without subtypes.</summary>
	''' <param name="subTypeEntityName">Full name of the subtype entity of which the subtype relation object has to be given.</param>
	''' <returns>EntityRelation object or null</returns>
	Public Overridable Function GetSubTypeRelation(ByVal subTypeEntityName As String) As IEntityRelation
		' Projecttask has no subtypes, so this always returns Nothing.
		Return Nothing
	End Function

	''' <summary>If this entity in a hierarchy has a supertype, the relation between this entity and its supertype. If the entity is not in a hierarchy, or it has no supertype, it returns Nothing</summary>
	''' <returns>EntityRelation or Nothing</returns>
	Public Overridable Function GetSuperTypeRelation() As IEntityRelation
		' Projecttask has no supertype, so this always returns Nothing.
		Return Nothing
	End Function
End Class
End Namespace
