Option Strict Off
Option Explicit On
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports AlneLio.Rebrander.Data.FactoryClasses
Imports AlneLio.Rebrander.Data.HelperClasses
Imports AlneLio.Rebrander.Data.RelationClasses

Namespace EntityClasses
	''' <summary>Entity class which represents the entity 'Banner'.</summary>
	<Serializable()> _
	Public Class BannerEntity
		Inherits CommonEntityBase
#Region "Class Member Declarations"
		Private WithEvents _software_ As SoftwareEntity
		Private Shared _customProperties As Dictionary(Of String, String)
		Private Shared _fieldsCustomProperties As Dictionary(Of String, Dictionary(Of String, String))
#End Region

		''' <summary>Static CTor for setting up custom property hashtables. Is executed before the first instance of this entity class or derived classes is constructed.</summary>
		Shared Sub New()
			SetupCustomPropertyHashtables()
		End Sub

		''' <summary>CTor</summary>
		Public Sub New()
			MyBase.New("BannerEntity")
			' __LLBLGENPRO_USER_CODE_REGION_START DefaultConstructor
			' __LLBLGENPRO_USER_CODE_REGION_END
			InitClassEmpty(Nothing, CreateFields())
		End Sub

		''' <summary>CTor</summary>
		''' <param name="fields">Fields object to set as the fields for this entity.</param>
		Public Sub New(ByVal fields As IEntityFields2)
			MyBase.New("BannerEntity")
			SetName("BannerEntity")
			' __LLBLGENPRO_USER_CODE_REGION_START FieldsConstructor
			' __LLBLGENPRO_USER_CODE_REGION_END
			InitClassEmpty(Nothing, fields)
		End Sub

		''' <summary>CTor</summary>
		''' <param name="validator">The custom validator object for this BannerEntity</param>
		Public Sub New(ByVal validator As IValidator)
			MyBase.New("BannerEntity")
			' __LLBLGENPRO_USER_CODE_REGION_START ValidatorConstructor
			' __LLBLGENPRO_USER_CODE_REGION_END
			InitClassEmpty(validator, CreateFields())
		End Sub

		''' <summary>CTor</summary>
		''' <param name="bannerid">PK value for Banner which data should be fetched into this Banner object</param>
		Public Sub New(ByVal bannerid As String)
			MyBase.New("BannerEntity")
			' __LLBLGENPRO_USER_CODE_REGION_START PKConstructor
			' __LLBLGENPRO_USER_CODE_REGION_END
			InitClassEmpty(Nothing, CreateFields())
			' Runs after InitClassEmpty has set a fresh GUID, so the passed key replaces it.
			Me.Bannerid = bannerid
		End Sub

		''' <summary>CTor</summary>
		''' <param name="bannerid">PK value for Banner which data should be fetched into this Banner object</param>
		''' <param name="validator">The custom validator object for this BannerEntity</param>
		Public Sub New(ByVal bannerid As String, ByVal validator As IValidator)
			MyBase.New("BannerEntity")
			' __LLBLGENPRO_USER_CODE_REGION_START PKValidatorConstructor
			' __LLBLGENPRO_USER_CODE_REGION_END
			InitClassEmpty(validator, CreateFields())
			' Same as above: the passed key replaces the GUID set by InitClassEmpty.
			Me.Bannerid = bannerid
		End Sub

		''' <summary>Protected CTor for deserialization</summary>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			MyBase.New(info, context)

			' In Fast mode the product is not read and this early return also skips the code
			' region below and FixupDeserialization, so nothing added there runs in that mode.
			If SerializationHelper.Optimization = SerializationOptimization.Fast Then
				Return
			End If
			' The key "_software_" must match the one written in GetObjectData. That method always
			' writes it, possibly as Nothing, so the read finds it.
			_software_ = CType(info.GetValue("_software_", GetType(SoftwareEntity)), SoftwareEntity)
			If (Not _software_ Is Nothing) Then
				' Reattaches the AfterSave handler on the restored product, so this banner is
				' notified when that product is saved.
				AddHandler _software_.AfterSave, AddressOf OnEntityAfterSave
			End If

			' __LLBLGENPRO_USER_CODE_REGION_START DeserializationConstructor

			' __LLBLGENPRO_USER_CODE_REGION_END

			FixupDeserialization(FieldInfoProviderSingleton.GetInstance())
		End Sub

		''' <summary>Performs the desync setup when a FK field is changed programmatically or SyncWithRelatedEntity() is called, which points to a related entity. It will desync the current related entity and will search for a new related entity, based on the new FK value. </summary>
		''' <param name="fieldIndex">Index in Fields collection of the field which is a FK field to a related entity.</param>
		Protected Overrides Sub PerformDesyncSetupFKFieldChange(ByVal fieldIndex As Integer)
			Select Case CType(fieldIndex, BannerFieldIndex)
				Case BannerFieldIndex.Software
					' The product is signaled, but the FK field is not reset, because it already
					' holds the new value that caused this call.
					DesetupSyncSoftware_(True, False)
				Case Else
					' Any other field index goes to the base.
					MyBase.PerformDesyncSetupFKFieldChange(fieldIndex)
			End Select
		End Sub

		''' <summary>Sets the related entity property to the passed entity, which has to be of the right type. Used by prefetch path logic.</summary>
		''' <param name="entity">Entity to set as the related entity of this entity.</param>
		''' <param name="propertyName">Name of the property</param>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overrides Sub SetRelatedEntityProperty(ByVal propertyName As String, ByVal entity As IEntity2)
			Select Case propertyName
				Case "Software_"
					' DirectCast throws if the entity is not a SoftwareEntity. Property names
					' other than "Software_" are ignored.
					Me.Software_ = DirectCast(entity, SoftwareEntity)
			End Select
		End Sub

		''' <summary>Custom logic in CheckOneWayRelations.</summary>
		''' <param name="propertyName"></param>
		''' <returns>true if one-way lookup update processing is required, false for OnRelatedEntityChange handling</returns>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Protected Overrides Function CheckOneWayRelations(ByVal propertyName As String) As Boolean
			Dim numberOfOneWayRelations As Integer = 0
			Select Case propertyName
				Case Nothing
					' This entity has no one-way relations, so the result is whatever the base
					' returns. "Or" always evaluates the base call.
					Return (numberOfOneWayRelations > 0) Or MyBase.CheckOneWayRelations(Nothing)
				Case Else
					Return MyBase.CheckOneWayRelations(propertyName)
			End Select
		End Function

		''' <summary>Sets the related entity property to the passed entity.</summary>
		''' <param name="relatedEntity">Entity to set as the related entity of this entity.</param>
		''' <param name="fieldName">Name of the field mapped onto the relation which the related entity is mapped onto.</param>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overrides Sub SetRelatedEntity(ByVal relatedEntity As IEntity2, ByVal fieldName As String)
			Select Case fieldName
				Case "Software_"
					' SetupSyncSoftware_ detaches the current product before wiring the new one,
					' so only one product is tracked at a time.
					SetupSyncSoftware_(relatedEntity)
					' __LLBLGENPRO_USER_CODE_REGION_START AfterRelatedEntitySet_Software_
					' __LLBLGENPRO_USER_CODE_REGION_END
					OnRelatedEntitySet(relatedEntity, fieldName)
			End Select
		End Sub

		''' <summary>Unsets the related entity property to the passed entity</summary>
		''' <param name="relatedEntity">Entity to unset as the related entity of this entity.</param>
		''' <param name="fieldName">Name of the field mapped onto the relation which the related entity is mapped onto.</param>
		''' <param name="signalRelatedEntityManyToOne">For 1:1 relations, if this entity needs to signal a many-to-one of the related entity or not.</param>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overrides Sub UnsetRelatedEntity(ByVal relatedEntity As IEntity2, ByVal fieldName As String, ByVal signalRelatedEntityManyToOne As Boolean)
			Select Case fieldName
				Case "Software_"
					' The product is not signaled back, and the Software FK field is cleared
					' together with the reference.
					DesetupSyncSoftware_(False, True)
					' __LLBLGENPRO_USER_CODE_REGION_START AfterRelatedEntityUnset_Software_
					' __LLBLGENPRO_USER_CODE_REGION_END
					OnRelatedEntityUnset(relatedEntity, fieldName)
			End Select
		End Sub

		''' <summary>Gets the related entities which depend on this entity.</summary>
		Public Overrides Function GetDependingRelatedEntities() As List(Of IEntity2)
			Dim toReturn As New List(Of IEntity2)()

			' Nothing depends on a banner, so the list is always empty.
			Return toReturn
		End Function

		''' <summary>Gets the related entities this entity depends on.</summary>
		Public Overrides Function GetDependentRelatedEntities() As List(Of IEntity2)
			Dim toReturn As New List(Of IEntity2)()

			' The product is the only entity a banner depends on. It is listed only when one is
			' assigned.
			If Not _software_ Is Nothing Then
				toReturn.Add(_software_)
			End If

			Return toReturn
		End Function

		''' <summary>Gets all related data objects, stored in member variables of this entity and any of its ancestors. </summary>
		Public Overrides Function GetMemberEntityCollections() As List(Of IEntityCollection2)
			Dim toReturn As New List(Of IEntityCollection2)()

			Return toReturn
		End Function

		''' <summary>ISerializable member. Stores the related entity of this entity in the serialization data.</summary>
		Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			' __LLBLGENPRO_USER_CODE_REGION_START GetObjectInfo
			' __LLBLGENPRO_USER_CODE_REGION_END
			If SerializationHelper.Optimization <> SerializationOptimization.Fast Then
				Dim toSerialize As IEntity2

				toSerialize = Nothing
				' A banner marked for deletion is written without its product. The key is still
				' added below, as Nothing.
				If MarkedForDeletion Then
				Else
					toSerialize = _software_
				End If
				info.AddValue("_software_", toSerialize)
			End If

			' The base data is written after the related entity.
			MyBase.GetObjectData(info, context)
		End Sub

		''' <summary>Tests the original value of the passed BannerFieldIndex field for null. It will throw an exception if this field is not requesting the original value in the first place.</summary>
		''' <param name="fieldIndex">Field to test </param>
		''' <returns>true if original value is null, false otherwise</returns>
		Public Function TestOriginalFieldValueForNull(ByVal fieldIndex As BannerFieldIndex) As Boolean
			Return Fields(fieldIndex).IsNull
		End Function

		''' <summary>Tests the current value of the passed BannerFieldIndex field for null. If the field is not the PK, is part of a unique constraint intersected with PK if the 'unique value' parameter is set to true, it will throw an exception.</summary>
		''' <param name="fieldIndex">Field to test</param>
		''' <returns>true if value stored in the field's DB value is null, false otherwise</returns>
		Public Function TestCurrentFieldValueForNull(ByVal fieldIndex As BannerFieldIndex) As Boolean
			Return MyBase.CheckIfCurrentFieldValueIsNull(fieldIndex)
		End Function

		''' <summary>Returns the IRelation implementations that describe the relations this entity has.</summary>
		''' <returns>A List with IRelation instances, which are all the relations this entity has.</returns>
		Public Overrides Function GetAllRelations() As List(Of IEntityRelation)
			Return (New BannerRelations).GetAllRelations
		End Function

		''' <summary>Returns a new IRelationPredicateBucket object which contains all the filter information to retrieve the related entity of type 'SoftwareEntity' to this entity.</summary>
		''' <returns></returns>
		Public Overridable Function GetRelationInfoSoftware_() As IRelationPredicateBucket
			Dim bucket As IRelationPredicateBucket = New RelationPredicateBucket()
			' Filters on the current Software FK value, so the bucket follows a changed FK, not
			' the product already loaded.
			bucket.PredicateExpression.Add(New FieldCompareValuePredicate(SoftwareFields.Softwareid, Nothing, ComparisonOperator.Equal, Me.Software))
			Return bucket
		End Function

		''' <summary>Creates the fields object for this entity.</summary>
		Protected Overridable Function CreateFields() As IEntityFields2
			Return EntityFieldsFactory.CreateEntityFieldsObject(EntityType.BannerEntity)
		End Function

		''' <summary>Creates a new instance of the factory related to this entity</summary>
		Protected Overrides Function CreateEntityFactory() As IEntityFactory2
			Return EntityFactoryCache2.GetEntityFactory(GetType(BannerEntityFactory))
		End Function

		''' <summary>Adds the member collections to the collections queue (base first)</summary>
		''' <param name="collectionsQueue">The collections queue.</param>
		Protected Overrides Sub AddToMemberEntityCollectionsQueue(ByVal collectionsQueue As Queue(Of IEntityCollection2))
			MyBase.AddToMemberEntityCollectionsQueue(collectionsQueue)
		End Sub

		''' <summary>Gets the member collections queue from the queue (base first)</summary>
		''' <param name="collectionsQueue">The collections queue.</param>
		Protected Overrides Sub GetFromMemberEntityCollectionsQueue(ByVal collectionsQueue As Queue(Of IEntityCollection2))
			MyBase.GetFromMemberEntityCollectionsQueue(collectionsQueue)
		End Sub

		''' <summary>Determines whether the entity has populated member collections</summary>
		''' <returns>true if the entity has populated member collections.</returns>
		Protected Overrides Function HasPopulatedMemberEntityCollections() As Boolean
			Return MyBase.HasPopulatedMemberEntityCollections()
		End Function

		''' <summary>Creates the member collections queue.</summary>
		''' <param name="collectionsQueue">The collections queue.</param>
		''' <param name="requiredQueue">The required queue.</param>
		Protected Overrides Sub CreateMemberEntityCollectionsQueue(ByVal collectionsQueue As Queue(Of IEntityCollection2), ByVal requiredQueue As Queue(Of Boolean))
			MyBase.CreateMemberEntityCollectionsQueue(collectionsQueue, requiredQueue)
		End Sub

		''' <summary>Creates a new type default value provider for this entity.</summary>
		Protected Overrides Function CreateTypeDefaultValueProvider() As ITypeDefaultValue
			Return New TypeDefaultValue()
		End Function

		''' <summary>Gets all related data objects, stored in member variables of this entity, keyed by member name.</summary>
		Public Overrides Function GetRelatedData() As Dictionary(Of String, Object)
			Dim toReturn As New Dictionary(Of String, Object)()
			' The key is added even when no product is set, so callers always find "Software_".
			toReturn.Add("Software_", _software_)
			Return toReturn
		End Function

		''' <summary>Adds the internals to the active context.</summary>
		Protected Overrides Sub AddInternalsToContext()
			If Not _software_ Is Nothing Then
				' The product joins this banner's context only when one is assigned.
				_software_.ActiveContext = MyBase.ActiveContext
			End If
		End Sub

		''' <summary>Initializes the class members</summary>
		Protected Overridable Sub InitClassMembers()
			' The reference is cleared before dependency injection and the completion hook run, so
			' both see an unlinked banner.
			_software_ = Nothing
			PerformDependencyInjection()
			OnInitClassMembersComplete()
		End Sub

#Region "Custom Property Hashtable Setup"
		''' <summary>Fills the custom properties hashtables </summary>
		Private Shared Sub SetupCustomPropertyHashtables()
			' Runs once per type from the shared constructor. All instances share these
			' dictionaries, so a change made through one instance is visible to all.
			_customProperties = New Dictionary(Of String, String)()
			_fieldsCustomProperties = New Dictionary(Of String, Dictionary(Of String, String))()
			Dim fieldHashtable As Dictionary(Of String, String) = Nothing

			' Each field gets its own empty dictionary. The keys must match the field property
			' names.
			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Bannerid", fieldHashtable)
			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Bannerimage", fieldHashtable)
			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Software", fieldHashtable)
			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Bannerurl", fieldHashtable)
			' __LLBLGENPRO_USER_CODE_REGION_START CustomPropertiesAdditionalCtor
			' __LLBLGENPRO_USER_CODE_REGION_END
		End Sub
#End Region

		''' <summary>Removes the sync logic for member _software_</summary>
		''' <param name="signalRelatedEntity">If set to true, it will call the related entity's UnsetRelatedEntity method</param>
		''' <param name="resetFKFields">if set to true it will also reset the FK fields pointing to the related entity</param>
		Private Sub DesetupSyncSoftware_(ByVal signalRelatedEntity As Boolean, ByVal resetFKFields As Boolean)
			' The Software field index is passed so the FK can be reset when resetFKFields is
			' True. The member is cleared afterwards in every case.
			MyBase.PerformDesetupSyncRelatedEntity(_software_, AddressOf OnSoftware_PropertyChanged, "Software_", BannerEntity.Relations.SoftwareEntityUsingSoftware, True, signalRelatedEntity, "Banner", resetFKFields, New Integer() {CInt(BannerFieldIndex.Software)})
			_software_ = Nothing
		End Sub

		''' <summary>setups the sync logic for member _software_</summary>
		''' <param name="relatedEntity">Instance to set as the related entity of type entityType</param>
		Private Sub SetupSyncSoftware_(ByVal relatedEntity As IEntity2)
			' The product already linked stays as it is. Otherwise detaching first signals the old
			' product and removes its handlers before the new one is assigned.
			If _software_ Is relatedEntity Then Return
			DesetupSyncSoftware_(True, True)
			_software_ = CType(relatedEntity, SoftwareEntity)
			MyBase.PerformSetupSyncRelatedEntity(_software_, AddressOf OnSoftware_PropertyChanged, "Software_", BannerEntity.Relations.SoftwareEntityUsingSoftware, True, New String() {})
		End Sub

		''' <summary>Handles property change events of properties in a related entity.</summary>
		''' <param name="sender"></param>
		''' <param name="e"></param>
		Private Sub OnSoftware_PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
			' No product property change is acted on.
			Select Case e.PropertyName
				Case Else
			End Select
		End Sub

		''' <summary>Initializes the class with empty data, as if it is a new Entity.</summary>
		''' <param name="validator">The validator object for this BannerEntity</param>
		''' <param name="fields">Fields of this entity</param>
		Protected Overridable Sub InitClassEmpty(ByVal validator As IValidator, ByVal fields As IEntityFields2)
			OnInitializing()
			' Fields are assigned before IsNew, the validator and the members, so everything after
			' this line works on the new fields.
			MyBase.Fields = fields
			MyBase.IsNew = True
			MyBase.Validator = validator
			InitClassMembers()
			' The key is only generated for fields in the New state, so fields passed in another
			' state keep their Bannerid.
			If Me.Fields.State = EntityState.[New] Then
				' Every new banner gets its key here. Example: Guid.NewGuid().ToString() gives 32
				' hex digits plus 4 hyphens, 36 characters, which fits BANNERID VarChar(36). The
				' PK constructors overwrite it with the passed value afterwards.
				Bannerid = Guid.NewGuid().ToString()
			End If
			' Raised last, so handlers see the key already assigned.
			OnInitialized()
		End Sub

#Region "Custom Code"

		' __LLBLGENPRO_USER_CODE_REGION_START CustomCode
		' __LLBLGENPRO_USER_CODE_REGION_END
#End Region

#Region "Class Property Declarations"
		''' <summary>Creates a new BannerRelations object</summary>
		Public Shared ReadOnly Property Relations() As BannerRelations
			Get
				' Each call returns a new object.
				Return New BannerRelations()
			End Get
		End Property

		''' <summary>Returns the custom properties defined for the entity's type in a Dictionary. Properties defined in>PROJECT<.config are available there as well.</summary>
		Public Shared ReadOnly Property CustomProperties() As Dictionary(Of String, String)
			Get
				Return _customProperties
			End Get
		End Property

		''' <summary>Prefetch path element creator for the 'Software_' relation.</summary>
		Public Shared ReadOnly Property PrefetchPathSoftware_() As IPrefetchPathElement2
			Get
				Return New PrefetchPathElement2(New EntityCollection(EntityFactoryCache2.GetEntityFactory(GetType(SoftwareEntityFactory))), _
					BannerEntity.Relations.SoftwareEntityUsingSoftware, _
					CType(EntityType.BannerEntity, Integer), CType(EntityType.SoftwareEntity, Integer), 0, Nothing, Nothing, Nothing, Nothing, "Software_", RelationType.ManyToOne)
			End Get
		End Property

		''' <summary>Returns the custom properties defined for the current entity's type in a Dictionary. Properties defined in >PROJECT<.config are available there as well.</summary>
		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property CustomPropertiesOfType() As Dictionary(Of String, String)
			Get
				Return BannerEntity.CustomProperties
			End Get
		End Property

		''' <summary>Returns the custom properties defined for the fields of the entity in a Dictionary. Properties defined in>PROJECT<.config are available there as well.</summary>
		Public Shared ReadOnly Property FieldsCustomProperties() As Dictionary(Of String, Dictionary(Of String, String))
			Get
				Return _fieldsCustomProperties
			End Get
		End Property

		''' <summary>Returns the custom properties defined for the fields of the current entity in a Dictionary. Properties defined in >PROJECT<.config are available there as well.</summary>
		<XmlIgnore(), Browsable(False)> _
		Public Overrides ReadOnly Property FieldsCustomPropertiesOfType() As Dictionary(Of String, Dictionary(Of String, String))
			Get
				Return BannerEntity.FieldsCustomProperties
			End Get
		End Property

		''' <summary>The Bannerid property of the Entity Banner<br/><br/></summary>
		''' <remarks>Mapped on table field: "BANNER"."BANNERID"<br/>Table field type characteristics (type, precision, scale, length): VarChar, 0, 0, 36<br/>Table field behavior characteristics (is nullable, is readonly): Not nullable, field is not read-only<br/></remarks>
		Public Overridable Property Bannerid() As String
			Get
				Return CStr(GetValue(BannerFieldIndex.Bannerid, True))
			End Get
			Set(ByVal value As String)
				SetValue(BannerFieldIndex.Bannerid, value)
			End Set
		End Property

		''' <summary>The Bannerimage property of the Entity Banner<br/><br/></summary>
		''' <remarks>Mapped on table field: "BANNER"."BANNERIMAGE"<br/>Table field type characteristics (type, precision, scale, length): Blob Sub Type 0, 0, 0, 0<br/>Table field behavior characteristics (is nullable, is readonly): Is nullable, field is not read-only<br/></remarks>
		Public Overridable Property Bannerimage() As System.Byte()
			Get
				Return DirectCast(GetValue(BannerFieldIndex.Bannerimage, True), System.Byte())
			End Get
			Set(ByVal value As System.Byte())
				SetValue(BannerFieldIndex.Bannerimage, value)
			End Set
		End Property

		''' <summary>The Software property of the Entity Banner<br/><br/></summary>
		''' <remarks>Mapped on table field: "BANNER"."SOFTWARE"<br/>Table field type characteristics (type, precision, scale, length): VarChar, 0, 0, 36<br/>Table field behavior characteristics (is nullable, is readonly): Is nullable, field is not read-only<br/></remarks>
		Public Overridable Property Software() As String
			Get
				Return CStr(GetValue(BannerFieldIndex.Software, True))
			End Get
			Set(ByVal value As String)
				' Changing this FK value goes through PerformDesyncSetupFKFieldChange, which
				' detaches the product that was set.
				SetValue(BannerFieldIndex.Software, value)
			End Set
		End Property

		''' <summary>The Bannerurl property of the Entity Banner<br/><br/></summary>
		''' <remarks>Mapped on table field: "BANNER"."BANNERURL"<br/>Table field type characteristics (type, precision, scale, length): VarChar, 0, 0, 150<br/>Table field behavior characteristics (is nullable, is readonly): Is nullable, field is not read-only<br/></remarks>
		Public Overridable Property Bannerurl() As String
			Get
				Return CStr(GetValue(BannerFieldIndex.Bannerurl, True))
			End Get
			Set(ByVal value As String)
				SetValue(BannerFieldIndex.Bannerurl, value)
			End Set
		End Property

		<Browsable(False)> _
		Public Overridable Property Software_() As SoftwareEntity
			Get
				Return _software_
			End Get
			Set(ByVal value As SoftwareEntity)
				' During deserialization the link is wired directly on this side only.
				If IsDeserializing Then
					SetupSyncSoftware_(value)
				Else
					' Clearing when no product is set does nothing.
					If value Is Nothing Then
						If Not _software_ Is Nothing Then
							_software_.UnsetRelatedEntity(Me, "Banner")
						End If
					Else
						' The product is asked to link back, so both sides are updated through
						' SetRelatedEntity.
						value.SetRelatedEntity(Me, "Banner")
					End If
				End If
			End Set
		End Property

		<Browsable(False), XmlIgnore()> _
		Protected Overrides ReadOnly Property LLBLGenProIsInHierarchyOfType() As InheritanceHierarchyType
			Get
				Return InheritanceHierarchyType.None
			End Get
		End Property

		<Browsable(False), XmlIgnore()> _
		Protected Overrides ReadOnly Property LLBLGenProIsSubType() As Boolean
			Get
				' With None as the hierarchy type this is always False.
				Return (LLBLGenProIsInHierarchyOfType<>InheritanceHierarchyType.None) AndAlso (LLBLGenProIsInHierarchyOfType<>InheritanceHierarchyType.TargetPerEntity)
			End Get
		End Property

		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property LLBLGenProEntityTypeValue() As Integer
			Get
				Return CInt(EntityType.BannerEntity)
			End Get
		End Property
#End Region

		''' <summary>
		''' The name must match the "Software_" strings used by SetRelatedEntityProperty,
		''' SetRelatedEntity, UnsetRelatedEntity and GetRelatedData.
		''' </summary>
		Public NotInheritable Class MemberNames
			Private Sub New()
				' Prevents initialization.
			End Sub

			''' <summary>Member name Software_.</summary>
			Public Shared ReadOnly Software_ As String = "Software_"
		End Class
#Region "Custom Entity code"

		' __LLBLGENPRO_USER_CODE_REGION_START CustomEntityCode
		' __LLBLGENPRO_USER_CODE_REGION_END
#End Region

#Region "Included Code"

#End Region
	End Class
End Namespace
