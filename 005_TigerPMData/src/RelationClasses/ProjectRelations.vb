Option Strict Off
Option Explicit On

Imports TigerPM.Data.HelperClasses
Imports SD.LLBLGen.Pro.ORMSupportClasses
Namespace RelationClasses
''' <summary>Implements the relations factory for the entity: Project. </summary>
Public Class ProjectRelations
	''' <summary>CTor</summary>
	Public Sub New()
	End Sub

	''' <summary>Gets all relations of the ProjectEntity as a list of IEntityRelation objects.</summary>
	''' <returns>a list of IEntityRelation objects</returns>
	Public Overridable Function GetAllRelations() As List(Of IEntityRelation)
		Dim toReturn As New List(Of IEntityRelation)
		' This is the only relation Project has. A new relation property must also be added here,
		' or GetAllRelations will omit it.
		toReturn.Add(Me.ProjecttaskEntityUsingProjectid)
		Return toReturn
	End Function

	''' <summary>Returns a new IEntityRelation object, between ProjectEntity and ProjecttaskEntity over the 1:n relation they have, using the relation between the fields: Project.Projectid - Projecttask.Projectid</summary>
	Public Overridable ReadOnly Property ProjecttaskEntityUsingProjectid() As IEntityRelation
		Get
			' Each Get builds a new relation object, so callers can change it without affecting
			' others. Project is the start side here, so the flag is True, as is the PK-side
			' inheritance lookup below.
			Dim relation As IEntityRelation = New EntityRelation(RelationType.OneToMany, "Projecttask", True)
			' The Project field comes first and the task field second. ProjecttaskRelations passes
			' them in the same order.
			relation.AddEntityFieldPair(ProjectFields.Projectid, ProjecttaskFields.Projectid)
			relation.InheritanceInfoPkSideEntity = InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("ProjectEntity", True)
			relation.InheritanceInfoFkSideEntity = InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("ProjecttaskEntity", False)
			Return relation
		End Get
	End Property

	''' <summary>Stub for getting a subtype relation, does nothing for entities without subtypes.</summary>
	''' <param name="subTypeEntityName">Full name of the subtype entity of which the subtype relation object has to be given.</param>
	''' <returns>EntityRelation object or null</returns>
	Public Overridable Function GetSubTypeRelation(ByVal subTypeEntityName As String) As IEntityRelation
		' Project has no subtypes, so this always returns Nothing.
		Return Nothing
	End Function

	''' <summary>If this entity in a hierarchy has a supertype, the relation between this entity and its supertype. If the entity is not in a hierarchy, or it has no supertype, it returns Nothing</summary>
	''' <returns>EntityRelation or Nothing</returns>
	Public Overridable Function GetSuperTypeRelation() As IEntityRelation
		' Project has no supertype, so this always returns Nothing.
		Return Nothing
	End Function
End Class
End Namespace
