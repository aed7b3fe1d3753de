Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.HelperClasses

Namespace FactoryClasses
''' <summary>
''' Shared factory only; the private constructor keeps it from being instantiated.
''' </summary>
Public Class EntityFieldsFactory   

    Private Sub New()
    End Sub
    ''' <summary> Creates a new IEntityFields object for the entity specified
    ''' <param name="relatedEntityType"> ID of the entity to generate the specific IEntityFields for.</param>
    ''' </summary>	
    Public Shared Function CreateEntityFieldsObject(ByVal relatedEntityType As Global.TigerPM.Data.EntityType) As IEntityFields
        Dim toReturn As IEntityFields = Nothing
        Dim infoProvider As IFieldInfoProvider 
        Dim inheritanceInfoProvider As IInheritanceInfoProvider = InheritanceInfoProviderSingleton.GetInstance()
        infoProvider = FieldInfoProviderSingleton.GetInstance()
        Dim persistenceInfoProvider As IPersistenceInfoProvider = PersistenceInfoProviderSingleton.GetInstance()
        ' Only the two entity types below are handled. Any other value falls through and returns
        ' Nothing, so callers must check for it.
        Select Case relatedEntityType
            Case Global.TigerPM.Data.EntityType.ProjectEntity
				toReturn = infoProvider.GetEntityFields(inheritanceInfoProvider, persistenceInfoProvider, "ProjectEntity")
			Case Global.TigerPM.Data.EntityType.ProjecttaskEntity
				toReturn = infoProvider.GetEntityFields(inheritanceInfoProvider, persistenceInfoProvider, "ProjecttaskEntity")
               
        End Select
        Return toReturn
    End Function

    ''' <summary> Creates the IEntityFields array required to init the entityfields collections
	''' <returns>IEntityFieldCore() array containing the field definitions of the given entity</returns>
	''' </summary>
    Friend Shared Function CreateFields(ByVal entityName As String) As IEntityFieldCore()
		Dim Fields() As IEntityFieldCore = Nothing
        Dim infoProvider As IFieldInfoProvider	
        infoProvider = FieldInfoProviderSingleton.GetInstance()
        Dim persistenceInfoProvider As IPersistenceInfoProvider = PersistenceInfoProviderSingleton.GetInstance()
        ' Every entity name reaches Case Else, so this returns Nothing for any input.
        Select Case entityName	
        	Case Else
				Fields = Nothing
        End Select
        Return Fields
	End Function
	
End Class
End Namespace
