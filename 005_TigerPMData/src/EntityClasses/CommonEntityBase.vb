Imports System
Imports System.Data.Common
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.DaoClasses
Imports TigerPM.Data.HelperClasses
Imports TigerPM.Data.RelationClasses
Imports TigerPM.Data.CollectionClasses


Namespace EntityClasses
	''' <summary>
	''' Base entity class which is used as a 'root' for the entity inheritance hierarchy. It concretizes EntityBase, implementing the IEntity interface.
	''' It's also used as a single point to implement code/functionality generically over all entities.
	''' </summary>
	<Serializable()>
	Public MustInherit Class CommonEntityBase
		Inherits EntityBase

		
		''' <summary> CTor</summary>
		Public Sub New()
			' Used when a new entity is created in code rather than loaded or deserialized.
			MyBase.New()
		End Sub

		''' <summary>Initializes a new instance of the <see cref="CommonEntityBase"/> class for deserialization purposes.</summary>
		''' <param name="info">The serialization info.</param>
		''' <param name="context">The streaming context.</param>
		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
			' This must chain to the base with info and context so that EntityBase restores its
			' serialized state for every derived entity.
			MyBase.New(info, context)

			' __LLBLGENPRO_USER_CODE_REGION_START DeserializationConstructor
			' __LLBLGENPRO_USER_CODE_REGION_END
		End Sub


		
		' __LLBLGENPRO_USER_CODE_REGION_START CustomEntityCode
		' __LLBLGENPRO_USER_CODE_REGION_END


	End Class
End Namespace
