Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.HelperClasses

Namespace FactoryClasses
	''' <summary>Factory class for IEntityField objects.</summary>
	Public Class EntityFieldFactory
		''' <summary>
		''' Private constructor: only the shared Create overloads are used.
		''' </summary>
		Private Sub New
		End Sub 
		''' <summary>Creates a new IEntityField object which is mapped onto the field indicated by the fieldIndex object on the proper entity</summary>
		''' <param name="fieldIndex">Index of the field to create an IEntityField object for</param>
		''' <returns>Ready to use IEntityField object</returns>
		Public Shared Function Create(ByVal fieldIndex As ProjectFieldIndex) As IEntityField
			' The entity name must match the name known to the field info provider. Persistence
			' info is then found by the field's containing object and name.
			dim fieldInfo as IFieldInfo = FieldInfoProviderSingleton.GetInstance().GetFieldInfo("ProjectEntity", CInt(fieldIndex))
			return New EntityField(fieldInfo, PersistenceInfoProviderSingleton.GetInstance().GetFieldPersistenceInfo(fieldInfo.ContainingObjectName, fieldInfo.Name))
		End Function

		''' <summary>Creates a new IEntityField object which is mapped onto the field indicated by the fieldIndex object on the proper entity</summary>
		''' <param name="fieldIndex">Index of the field to create an IEntityField object for</param>
		''' <returns>Ready to use IEntityField object</returns>
		Public Shared Function Create(ByVal fieldIndex As ProjecttaskFieldIndex) As IEntityField
			' Same lookup for Projecttask. A new EntityField object is created on every call.
			dim fieldInfo as IFieldInfo = FieldInfoProviderSingleton.GetInstance().GetFieldInfo("ProjecttaskEntity", CInt(fieldIndex))
			return New EntityField(fieldInfo, PersistenceInfoProviderSingleton.GetInstance().GetFieldPersistenceInfo(fieldInfo.ContainingObjectName, fieldInfo.Name))
		End Function

		''' <summary>Creates a new IEntityField object which is mapped onto the field in the entity named objectName with the fieldname fieldName.</summary>
		''' <param name="objectName">Name of the entity to create the field object for</param>
		''' <param name="fieldName">Name of the field to create the entity field object for</param>
		''' <returns>ready to use IEntityField object</returns>
		Public Shared Function Create(ByVal objectName As String, ByVal fieldName As String) As IEntityField
			' Both lookups use the passed names as given; no enum restricts them.
			return New EntityField(FieldInfoProviderSingleton.GetInstance().GetFieldInfo(objectName, fieldName), PersistenceInfoProviderSingleton.GetInstance().GetFieldPersistenceInfo(objectName, fieldName))
		End Function

	End Class
End Namespace
