' Builds LLBLGen field objects for the four entity types Activation, Appinfo, Banner and Software
' from metadata held by the single shared field-info provider. EntityFieldFactory makes one field
' at a time from a typed index enum or from a pair of names, while EntityFieldsFactory makes the
' whole field set of an entity type. Both read from FieldInfoProviderSingleton, so the entity name
' strings used here must match the names that provider registered.
Option Strict Off
Option Explicit On

Namespace FactoryClasses
	Public Class EntityFieldFactory
		Private Sub New()
		End Sub
		''' <summary>
		''' Each enum overload casts its value to Integer and looks up that position under the
		''' entity's name string, so an enum value reaches the right field only if it equals the
		''' index the provider registered, e.g. Activationd at 1 for "ActivationEntity". A new
		''' EntityField2 is built on every call, so a caller can change the returned field, such as
		''' its alias, without affecting later calls.
		''' </summary>
		Public Shared Function [Create](ByVal fieldIndex As ActivationFieldIndex) As SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2
			Return DirectCast(New SD.LLBLGen.Pro.ORMSupportClasses.EntityField2(AlneLio.Rebrander.Data.HelperClasses.FieldInfoProviderSingleton.GetInstance().GetFieldInfo("ActivationEntity", CInt(fieldIndex))), SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2)
		End Function
		Public Shared Function [Create](ByVal fieldIndex As AppinfoFieldIndex) As SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2
			Return DirectCast(New SD.LLBLGen.Pro.ORMSupportClasses.EntityField2(AlneLio.Rebrander.Data.HelperClasses.FieldInfoProviderSingleton.GetInstance().GetFieldInfo("AppinfoEntity", CInt(fieldIndex))), SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2)
		End Function
		Public Shared Function [Create](ByVal fieldIndex As BannerFieldIndex) As SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2
			Return DirectCast(New SD.LLBLGen.Pro.ORMSupportClasses.EntityField2(AlneLio.Rebrander.Data.HelperClasses.FieldInfoProviderSingleton.GetInstance().GetFieldInfo("BannerEntity", CInt(fieldIndex))), SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2)
		End Function
		Public Shared Function [Create](ByVal fieldIndex As SoftwareFieldIndex) As SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2
			Return DirectCast(New SD.LLBLGen.Pro.ORMSupportClasses.EntityField2(AlneLio.Rebrander.Data.HelperClasses.FieldInfoProviderSingleton.GetInstance().GetFieldInfo("SoftwareEntity", CInt(fieldIndex))), SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2)
		End Function
		''' <summary>
		''' Looks the field up by entity and field name instead of by position, e.g.
		''' ("SoftwareEntity", "Comments"); both names must match those given to
		''' AddElementFieldInfo.
		''' </summary>
		Public Shared Function [Create](ByVal objectName As String, ByVal fieldName As String) As SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2
			Return DirectCast(New SD.LLBLGen.Pro.ORMSupportClasses.EntityField2(AlneLio.Rebrander.Data.HelperClasses.FieldInfoProviderSingleton.GetInstance().GetFieldInfo(objectName, fieldName)), SD.LLBLGen.Pro.ORMSupportClasses.IEntityField2)
		End Function
	End Class
	Public Class EntityFieldsFactory
		Private Sub New()
		End Sub
		''' <summary>
		''' Returns Nothing for any EntityType other than the four listed, so a newly added entity
		''' yields no fields until a Case for it is added here.
		''' </summary>
		Public Shared Function [CreateEntityFieldsObject](ByVal relatedEntityType As EntityType) As SD.LLBLGen.Pro.ORMSupportClasses.IEntityFields2
			Dim fields As SD.LLBLGen.Pro.ORMSupportClasses.IEntityFields2 = Nothing
			Dim inheritanceInfoProvider As SD.LLBLGen.Pro.ORMSupportClasses.IInheritanceInfoProvider = AlneLio.Rebrander.Data.HelperClasses.InheritanceInfoProviderSingleton.GetInstance()
			Dim fieldInfoProvider As SD.LLBLGen.Pro.ORMSupportClasses.IFieldInfoProvider = AlneLio.Rebrander.Data.HelperClasses.FieldInfoProviderSingleton.GetInstance()
			Select Case relatedEntityType
				Case EntityType.ActivationEntity
					fields = fieldInfoProvider.GetEntityFields(inheritanceInfoProvider, "ActivationEntity")
				Case EntityType.AppinfoEntity
					fields = fieldInfoProvider.GetEntityFields(inheritanceInfoProvider, "AppinfoEntity")
				Case EntityType.BannerEntity
					fields = fieldInfoProvider.GetEntityFields(inheritanceInfoProvider, "BannerEntity")
				Case EntityType.SoftwareEntity
					fields = fieldInfoProvider.GetEntityFields(inheritanceInfoProvider, "SoftwareEntity")
			End Select
			Return fields
		End Function
		''' <summary>
		''' Returns Nothing for every entity name, since the only branch is Case Else; the
		''' inheritance provider's GetEntityFields delegates to this method, so it gets Nothing too.
		''' </summary>
		Friend Shared Function [CreateFields](ByVal entityName As String) As SD.LLBLGen.Pro.ORMSupportClasses.IEntityFieldCore()
			Dim fields As SD.LLBLGen.Pro.ORMSupportClasses.IEntityFieldCore() = Nothing
			Dim fieldInfoProvider As SD.LLBLGen.Pro.ORMSupportClasses.IFieldInfoProvider = AlneLio.Rebrander.Data.HelperClasses.FieldInfoProviderSingleton.GetInstance()
			Select Case entityName
				Case Else
					fields = Nothing
			End Select
			Return fields
		End Function
	End Class
End Namespace
