Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.CollectionClasses

Namespace FactoryClasses
	''' <summary>
	''' Factory class for entity collection objects of various kind.
	''' </summary>
	<Serializable()> _
	Public Class GeneralEntityCollectionFactory
		Public Sub New
		End Sub 

		''' <summary>Creates a new Typed collection object</summary>
		''' <param name="typeToUse">What collection to create.</param>
		''' <returns>The requested collection object, or nothing in case of an unknown object type</returns>
		Public Shared Function Create(ByVal typeToUse As EntityType) As IEntityCollection
			' Only the Project and Projecttask types are mapped. Any other value returns Nothing,
			' which callers must check.
			Select Case typeToUse
				Case EntityType.ProjectEntity
					Return New ProjectCollection()
				Case EntityType.ProjecttaskEntity
					Return New ProjecttaskCollection()
				Case Else
					Return Nothing
			End Select
		End Function
	End Class
End Namespace
