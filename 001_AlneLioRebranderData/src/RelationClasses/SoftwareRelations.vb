Imports System
Imports System.Collections.Generic
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace RelationClasses
	''' <summary>Implements the relations factory for the entity: Software. </summary>
	Public Class SoftwareRelations


		''' <summary>Returns all relation objects which can be followed starting from this entity.</summary>
		''' <returns>A list of all relations.</returns>
		Public Overridable Function GetAllRelations() As List(Of IEntityRelation)
			Dim toReturn As New List(Of IEntityRelation)
			' Only one relation is reachable from Software. A new relation property must also be
			' added here, or code that walks GetAllRelations will not see it.
			toReturn.Add(Me.BannerEntityUsingSoftware)
			Return toReturn
		End Function

#Region "Meta relations"

		''' <summary>Returns the relation to entity Banner. This relation points to attribute: 'Software'.</summary>
		Public Overridable ReadOnly Property BannerEntityUsingSoftware() As IEntityRelation
			Get
				' This is the mirror of BannerRelations.SoftwareEntityUsingSoftware. True marks
				' Software, the start entity, as the primary-key side of the one-to-many link.
				Dim relation As IEntityRelation = New EntityRelation(RelationType.OneToMany, "Banner", True)
				' This must be the same field pair as on the Banner side, primary key first, so
				' both directions join on the same columns.
				relation.AddEntityFieldPair(Of EntityField2)(AlneLio.Rebrander.Data.HelperClasses.SoftwareFields.Softwareid, AlneLio.Rebrander.Data.HelperClasses.BannerFields.Software)
				relation.InheritanceInfoPkSideEntity = AlneLio.Rebrander.Data.HelperClasses.InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("SoftwareEntity", True)
				relation.InheritanceInfoFkSideEntity = AlneLio.Rebrander.Data.HelperClasses.InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("BannerEntity", False)
					
				Return relation
			End Get
		End Property

	#End Region


	#Region "Constructors"

		''' <summary>CTor</summary>
		Public Sub New()
		End Sub

		''' <summary>Gets the supertype relation for the entity with the specified name. If relation is not present, it will return Nothing</summary>
		Public Overridable Function GetSuperTypeRelation() As IEntityRelation
			' Software has no inheritance hierarchy, so both lookups always return Nothing.
			Return Nothing
		End Function
		
		''' <summary>Gets a subtype relation for the entity with the specified name. If relation is not present, it will return Nothing</summary>
		Public Overridable Function GetSubTypeRelation(ByVal subTypeEntityName As String) As IEntityRelation
			Return Nothing
		End Function

		
	#End Region


	End Class
End Namespace
