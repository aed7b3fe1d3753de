Imports System
Imports System.Collections.Generic
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace RelationClasses
	''' <summary>Implements the relations factory for the entity: Banner. </summary>
	Public Class BannerRelations


		''' <summary>Returns all relation objects which can be followed starting from this entity.</summary>
		''' <returns>A list of all relations.</returns>
		Public Overridable Function GetAllRelations() As List(Of IEntityRelation)
			Dim toReturn As New List(Of IEntityRelation)
			' Only one relation is reachable from Banner. A new relation property must also be
			' added here, or code that walks GetAllRelations will not see it.
			toReturn.Add(Me.SoftwareEntityUsingSoftware)
			Return toReturn
		End Function

#Region "Meta relations"

		''' <summary>Returns the relation to entity Software. This relation points to attribute: 'Software'.</summary>
		Public Overridable ReadOnly Property SoftwareEntityUsingSoftware() As IEntityRelation
			Get
				' Banner is the many side. False marks the start entity, Banner, as not the
				' primary-key side. The mapped name must stay "Software_" as written.
				Dim relation As IEntityRelation = New EntityRelation(RelationType.ManyToOne, "Software_", False)
				' The pair is given primary key first: Software.Softwareid to Banner.Software. It
				' must match the pair in SoftwareRelations.BannerEntityUsingSoftware.
				relation.AddEntityFieldPair(Of EntityField2)(AlneLio.Rebrander.Data.HelperClasses.SoftwareFields.Softwareid, AlneLio.Rebrander.Data.HelperClasses.BannerFields.Software)
				relation.InheritanceInfoPkSideEntity = AlneLio.Rebrander.Data.HelperClasses.InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("SoftwareEntity", False)
				relation.InheritanceInfoFkSideEntity = AlneLio.Rebrander.Data.HelperClasses.InheritanceInfoProviderSingleton.GetInstance().GetInheritanceInfo("BannerEntity", True)
					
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
			' Banner has no inheritance hierarchy, so both lookups always return Nothing.
			Return Nothing
		End Function
		
		''' <summary>Gets a subtype relation for the entity with the specified name. If relation is not present, it will return Nothing</summary>
		Public Overridable Function GetSubTypeRelation(ByVal subTypeEntityName As String) As IEntityRelation
			Return Nothing
		End Function

		
	#End Region


	End Class
End Namespace
