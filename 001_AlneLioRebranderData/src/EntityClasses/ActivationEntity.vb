Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace EntityClasses
    ''' <summary>Entity class which represents the entity 'Activation'.<br/><br/></summary>
    <Serializable()> _
    Public Class ActivationEntity
        Inherits CommonEntityBase

#Region "Statics"
        ''' <summary>
        ''' Shared by every instance; filled once by the shared constructor, so changes made through
        ''' CustomProperties reach all ActivationEntity objects.
        ''' </summary>
        Private Shared _customProperties As Dictionary(Of String, String)
        Private Shared _fieldsCustomProperties As Dictionary(Of String, Dictionary(Of String, String))
#End Region

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object.</summary>
        ''' <remarks>The entity will be created in the default way: no validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New()
            ' Every constructor goes through InitClassEmpty; before that call Fields is unset and
            ' no property can be written.
            MyBase.New("ActivationEntity")
            Me.InitClassEmpty(Nothing, Me.CreateFields())
        End Sub

        ''' <summary>Static CTor for setting up custom property hashtables. Is executed before the first instance of this entity class or derived classes is constructed.</summary>
        Shared Sub New()
            ' Runs once per type, before the first instance or derived instance is built, so the
            ' custom property dictionaries are always present for instances.
            Call SetupCustomPropertyHashtables()
        End Sub

        ''' <summary>CTor. Creates a new object, will use the passed <paramref name="fields"/> collection as the field collection of this entity.</summary>
        ''' <remarks>The entity will be created in the default way: no validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal fields As IEntityFields2)
            MyBase.New("ActivationEntity")
            ' This constructor uses the caller's field collection and does not call CreateFields.
            Me.SetName("ActivationEntity")
            Me.InitClassEmpty(Nothing, fields)
        End Sub

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object. The <paramref name="validator"/> instance is assigned to the object.</summary>
        ''' <remarks>The entity will be created in the default way: a validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal validator As IValidator)
            MyBase.New("ActivationEntity")
            Me.InitClassEmpty(validator, Me.CreateFields())
        End Sub

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object. The fields are initialized with values.</summary>
        ''' <param name="modulename">Initializer value for _Modulename</param>
        ''' <remarks>The entity will be created in the default way: no validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal modulename As String)
            MyBase.New("ActivationEntity")
            Me.InitClassEmpty(Nothing, Me.CreateFields())
            ' Must follow InitClassEmpty: SetValue writes into the field collection that call
            ' assigns.
            Me.Modulename = modulename
        End Sub

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object. The fields are initialized with values, a validator is attached.</summary>
        ''' <param name="modulename">Initializer value for _Modulename</param>
        ''' <param name="validator">The validator object for this ActivationEntity</param>
        ''' <remarks>The entity will be created in the default way: a validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal modulename As String, ByVal validator As IValidator)
            MyBase.New("ActivationEntity")
            Me.InitClassEmpty(validator, Me.CreateFields())
            Me.Modulename = modulename
        End Sub

#If Not CF Then
        ''' <summary>Protected Constructor for deserialization.</summary>
        <EditorBrowsable(EditorBrowsableState.Never)> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' The fixup runs only when optimization is not Fast, matching the same check in
            ' GetObjectData.
            If SerializationHelper.Optimization <> SerializationOptimization.Fast Then
                Me.FixupDeserialization(HelperClasses.FieldInfoProviderSingleton.GetInstance())
            End If
        End Sub
#End If

        ''' <summary>Performs a desync-setup of a FK field change.</summary>
        ''' <param name="fieldIndex">The fieldindex of the field for which the FK field has changed.</param>
        Protected Overrides Sub PerformDesyncSetupFKFieldChange(ByVal fieldIndex As Integer)
            Dim fieldID As ActivationFieldIndex = CType(fieldIndex, ActivationFieldIndex)
            MyBase.PerformDesyncSetupFKFieldChange(fieldIndex)
        End Sub


        <EditorBrowsable(EditorBrowsableState.Never)> _
        Public Overrides Sub SetRelatedEntityProperty(ByVal propertyName As String, ByVal entity As IEntity2)
            ' No case names a related entity, so every name falls to Case Else and the call does
            ' nothing.
            Select Case propertyName
                Case Else
            End Select
        End Sub

        <EditorBrowsable(EditorBrowsableState.Never)> _
        Protected Overrides Function CheckOneWayRelations(ByVal propertyName As String) As Boolean
            Dim amountConstraintsIncremented As Integer = 0

            ' A Nothing name asks about all relations; the local counter is never raised, so the
            ' result equals the base's answer.
            Select Case propertyName
                Case Nothing
                    Return (amountConstraintsIncremented > 0) Or MyBase.CheckOneWayRelations(Nothing)
                Case Else
                    Return MyBase.CheckOneWayRelations(propertyName)
            End Select
        End Function


        <EditorBrowsable(EditorBrowsableState.Never)> _
        Public Overrides Sub SetRelatedEntity(ByVal relatedEntity As IEntity2, ByVal fieldName As String)
            ' Every field name falls to Case Else; no related entity is stored.
            Select Case fieldName
                Case Else
            End Select
        End Sub

        <EditorBrowsable(EditorBrowsableState.Never)> _
        Public Overrides Sub UnsetRelatedEntity(ByVal relatedEntity As IEntity2, ByVal fieldName As String, ByVal signalRelatedEntityManyToOne As Boolean)
            ' Every field name falls to Case Else; nothing is detached, whatever
            ' signalRelatedEntityManyToOne is.
            Select Case fieldName
                Case Else
            End Select
        End Sub

        ''' <summary>Gets the dependent related entity objects through corresponding FK fields</summary>
        ''' <returns>List of all dependent entity objects</returns>
        Public Overrides Function GetDependingRelatedEntities() As List(Of IEntity2)
            Dim toReturn As New List(Of IEntity2)()

            ' A fresh empty list each call; callers may change it without touching this entity.
            Return toReturn
        End Function

        ''' <summary>Gets all depending entity objects through corresponding FK fields or filters</summary>
        ''' <returns>List of all depending entity objects</returns>
        Public Overrides Function GetDependentRelatedEntities() As List(Of IEntity2)
            Dim toReturn As New List(Of IEntity2)()

            Return toReturn
        End Function

        ''' <summary>Gets all entity objects which are related to this entity and set themselves to this entity</summary>
        ''' <returns>List of all member entity objects</returns>
        Public Overrides Function GetMemberEntityCollections() As List(Of IEntityCollection2)
            Dim toReturn As New List(Of IEntityCollection2)()


            Return toReturn
        End Function


#If Not CF Then
        ''' <summary>Gets the object data which will be serialized. Used by ISerializable implementors.</summary>
        ''' <param name="info">the info object to add the object data to</param>
        ''' <param name="context">the context for the serialization action</param>
        Public Overrides Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            If SerializationHelper.Optimization <> SerializationOptimization.Fast Then
                Dim toReturn As IEntityCollection2 = Nothing
                Dim toAdd As IEntity2 = Nothing
            End If
            ' The base call runs whatever the optimization setting, so all serialized state goes
            ' through it.
            MyBase.GetObjectData(info, context)
        End Sub
#End If

        ''' <summary>Tests the original value of a field for Null</summary>
        ''' <param name="fieldIndex">Index of the field to test</param>
        ''' <returns>true in case field is null, false otherwise</returns>
        Public Function TestOriginalFieldValueForNull(ByVal fieldIndex As ActivationFieldIndex) As Boolean
            ' Checks the field object's IsNull flag; TestCurrentFieldValueForNull asks the base
            ' about the current value instead.
            Return Me.Fields(CInt(fieldIndex)).IsNull
        End Function

        ''' <summary>Tests the current value of a field for Null</summary>
        ''' <param name="fieldIndex">Index of the field to test</param>
        ''' <returns>true in case field is null, false otherwise</returns>
        Public Function TestCurrentFieldValueForNull(ByVal fieldIndex As ActivationFieldIndex) As Boolean
            Return Me.CheckIfCurrentFieldValueIsNull(CInt(fieldIndex))
        End Function


        ''' <summary>Creates list with all relations of this entity with other entities</summary>
        ''' <returns>List with IEntityRelation objects which describe all relations of this entity with other entities</returns>
        Public Overrides Function GetAllRelations() As List(Of IEntityRelation)
            ' A new relations object is built on every call.
            Return (New RelationClasses.ActivationRelations()).GetAllRelations()
        End Function
        ''' <summary>
        ''' Called from the constructors, so an override runs before a derived constructor body and
        ''' must not depend on its state.
        ''' </summary>
        Protected Overridable Function CreateFields() As IEntityFields2
            Return FactoryClasses.EntityFieldsFactory.CreateEntityFieldsObject(EntityType.ActivationEntity)
        End Function


        ''' <summary>
        ''' Creates the entity factory associated to instances of this entity
        ''' </summary>
        Protected Overrides Function CreateEntityFactory() As IEntityFactory2
            ' Comes from the shared factory cache, so all instances of this type share one
            ' factory.
            Dim toReturn As IEntityFactory2 = SD.LLBLGen.Pro.ORMSupportClasses.EntityFactoryCache2.GetEntityFactory(GetType(FactoryClasses.ActivationEntityFactory))
            Return toReturn
        End Function


        ''' <summary>
        ''' Adds all entity collections which are member of this entity (and only those which are member) to the collection of entity collections passed in.
        ''' </summary>
        ''' <param name="collectionsQueue">the collection to add the member entity collections to.</param>
        Protected Overrides Sub AddToMemberEntityCollectionsQueue(ByVal collectionsQueue As Queue(Of IEntityCollection2))
            ' Add, Get and Create share one queue and must stay in step; this class queues nothing
            ' beyond the base's entries.
            MyBase.AddToMemberEntityCollectionsQueue(collectionsQueue)
        End Sub

        ''' <summary>
        ''' Gets all entity collections which are member of this entity and populated (and only those which are member), from the queue passed in.
        ''' </summary>
        ''' <param name="collectionsQueue">the collection to get the member entity collections from.</param>
        Protected Overrides Sub GetFromMemberEntityCollectionsQueue(ByVal collectionsQueue As Queue(Of IEntityCollection2))
            MyBase.GetFromMemberEntityCollectionsQueue(collectionsQueue)
        End Sub

        ''' <summary>
        ''' Determines whether this entity has populated member entity collections.
        ''' </summary>
        ''' <returns>True if a member entity collection is populated, false otherwise.</returns>
        Protected Overrides Function HasPopulatedMemberEntityCollections() As Boolean
            Return MyBase.HasPopulatedMemberEntityCollections()
        End Function

        ''' <summary>
        ''' Creates all collections which are member of this entity and which should be in this list of member entity collections, and adds them to the collection
        ''' passed in using the AddToMemberEntityCollectionsQueue() method. This method is used for deserialization. 
        ''' </summary>
        ''' <param name="collectionsQueue">the collection to add the member entity collections to.</param>
        ''' <param name="requiredQueue">The queue of booleans indicating whether the corresponding collection is required or not.</param>
        Protected Overrides Sub CreateMemberEntityCollectionsQueue(ByVal collectionsQueue As Queue(Of IEntityCollection2), ByVal requiredQueue As Queue(Of Boolean))
            MyBase.CreateMemberEntityCollectionsQueue(collectionsQueue, requiredQueue)
            Dim toReturn As IEntityCollection2 = Nothing
        End Sub


        ''' <summary>
        ''' Creates the object which supplies default values for the fields of this entity.
        ''' </summary>
        Protected Overrides Function CreateTypeDefaultValueProvider() As ITypeDefaultValue
            ' These type defaults are what the Modulename and Byte array getters return when their
            ' field is null.
            Return New HelperClasses.TypeDefaultValue()
        End Function

        ''' <summary>
        ''' Gets all related data objects, stored by name. This entity has no related data, so the dictionary is empty.
        ''' </summary>
        ''' <remarks>Used by entity fetchers.</remarks>
        Public Overrides Function GetRelatedData() As Dictionary(Of String, Object)
            Dim toReturn As New Dictionary(Of String, Object)
            Return toReturn
        End Function

        ''' <summary>
        ''' Adds the internals to the context which are always added, even if the fields aren't fetched, like PK fields and concurrency fields.
        ''' </summary>
        Protected Overrides Sub AddInternalsToContext()
        End Sub

        ''' <summary>
        ''' Initialize the class members
        ''' </summary>
        Protected Overridable Sub InitClassMembers()
            ' Injection comes before OnInitClassMembersComplete, so that hook sees injected
            ' members.
            Call PerformDependencyInjection()
            OnInitClassMembersComplete()
        End Sub

        ''' <summary>
        ''' Initializes the hashtables for the entity type and entity field custom properties.
        ''' </summary>
        Private Shared Sub SetupCustomPropertyHashtables()
            ' Both dictionaries are new objects; this runs only from the shared constructor.
            _customProperties = New Dictionary(Of String, String)()
            _fieldsCustomProperties = New Dictionary(Of String, Dictionary(Of String, String))()
            Dim fieldHashtable As Dictionary(Of String, String) = Nothing

            fieldHashtable = New Dictionary(Of String, String)()
            ' One entry per property, keyed by the exact property name; Dictionary.Add throws on a
            ' repeated key, which would make the type fail to initialize.
            _fieldsCustomProperties.Add("Modulename", fieldHashtable)
            fieldHashtable = New Dictionary(Of String, String)()
            _fieldsCustomProperties.Add("Activationd", fieldHashtable)
            fieldHashtable = New Dictionary(Of String, String)()
            _fieldsCustomProperties.Add("Activationm", fieldHashtable)
            fieldHashtable = New Dictionary(Of String, String)()
            _fieldsCustomProperties.Add("Activationt", fieldHashtable)
            fieldHashtable = New Dictionary(Of String, String)()
            _fieldsCustomProperties.Add("Activationtp", fieldHashtable)
            fieldHashtable = New Dictionary(Of String, String)()
            _fieldsCustomProperties.Add("Activatione", fieldHashtable)
        End Sub

        ''' <summary>
        ''' Initializes the internals which are not persisted to the database. Should be called by every constructor of this entity. 
        ''' </summary>
        ''' <param name="validator">The validator object for this ActivationEntity</param>
        ''' <param name="fields">Fields of this entity</param>
        Protected Overridable Sub InitClassEmpty(ByVal validator As IValidator, ByVal fields As IEntityFields2)
            ' OnInitializing fires before any fields exist, so handlers here must not read
            ' property values.
            Me.OnInitializing()

            ' Fields is assigned first, so IsNew, the validator and InitClassMembers act on an
            ' entity that already holds its field collection.
            Me.Fields = fields
            Me.IsNew = True
            Me.Validator = validator

            ' init class member objects
            Me.InitClassMembers()

            ' Raise the OnInitialized event. This should be the last thing this routine does.
            Me.OnInitialized()
        End Sub

        ''' <summary>The relations object holding all relations of this entity with other entity classes.</summary>
        Public Shared ReadOnly Property Relations() As RelationClasses.ActivationRelations
            Get
                ' Returns a new object on each read, never a shared one.
                Return New RelationClasses.ActivationRelations()
            End Get
        End Property

        ''' <summary>The custom properties for this entity type.</summary>
        Public Shared ReadOnly Property CustomProperties() As Dictionary(Of String, String)
            Get
                ' The shared dictionary itself is returned, not a copy.
                Return _customProperties
            End Get
        End Property

        ''' <summary>The custom properties for this entity type.</summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> _
        Public Overrides ReadOnly Property CustomPropertiesOfType() As Dictionary(Of String, String)
            Get
                Return ActivationEntity.CustomProperties
            End Get
        End Property

        ''' <summary>The custom properties for the type of this entity instance.</summary>
        Public Shared ReadOnly Property FieldsCustomProperties() As Dictionary(Of String, Dictionary(Of String, String))
            Get
                Return _fieldsCustomProperties
            End Get
        End Property

        ''' <summary>The custom properties for the type of this entity instance.</summary>
        <Browsable(False), System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Overrides ReadOnly Property FieldsCustomPropertiesOfType() As Dictionary(Of String, Dictionary(Of String, String))
            Get
                Return ActivationEntity.FieldsCustomProperties
            End Get
        End Property

        ''' <summary>The Modulename property of the Entity Activation<br/><br/></summary>
        Public Overridable Property Modulename() As String
            Get
                ' True lets the base supply a type default instead of Nothing for a null field.
                Return CStr(GetValue(CInt(ActivationFieldIndex.Modulename), True))
            End Get
            Set(ByVal value As String)
                SetValue(CInt(ActivationFieldIndex.Modulename), value)
            End Set
        End Property

        ''' <summary>The Activationd property of the Entity Activation<br/><br/></summary>
        Public Overridable Property Activationd() As System.Nullable(Of DateTime)
            Get
                ' False keeps a null field as Nothing, so the getter below can return an empty
                ' Nullable instead of a type default.
                Dim value As Object = GetValue(CInt(ActivationFieldIndex.Activationd), False)
                Dim defaultValue As System.Nullable(Of DateTime) = Nothing
                If value Is Nothing Then
                    Return defaultValue
                End If
                ' A boxed DateTime unboxes directly to Nullable(Of DateTime); a value of any other
                ' type throws InvalidCastException.
                Return DirectCast(value, System.Nullable(Of DateTime))
            End Get
            Set(ByVal value As System.Nullable(Of DateTime))
                ' An empty Nullable is passed on to SetValue as is; no default date is filled in
                ' here.
                SetValue(CInt(ActivationFieldIndex.Activationd), value)
            End Set
        End Property

        ''' <summary>The Activationm property of the Entity Activation<br/><br/></summary>
        Public Overridable Property Activationm() As Byte()
            Get
                ' DirectCast needs the stored value to be a Byte array or Nothing; any other type
                ' throws InvalidCastException.
                Return DirectCast(GetValue(CInt(ActivationFieldIndex.Activationm), True), Byte())
            End Get
            Set(ByVal value As Byte())
                ' The array is handed to SetValue as passed; this setter makes no copy of it.
                SetValue(CInt(ActivationFieldIndex.Activationm), value)
            End Set
        End Property

        ''' <summary>The Activationt property of the Entity Activation<br/><br/></summary>
        Public Overridable Property Activationt() As Byte()
            Get
                ' The cast needs a Byte array or Nothing; any other stored type throws
                ' InvalidCastException.
                Return DirectCast(GetValue(CInt(ActivationFieldIndex.Activationt), True), Byte())
            End Get
            Set(ByVal value As Byte())
                SetValue(CInt(ActivationFieldIndex.Activationt), value)
            End Set
        End Property

        ''' <summary>The Activationtp property of the Entity Activation<br/><br/></summary>
        Public Overridable Property Activationtp() As Byte()
            Get
                ' Same cast rule as the other Byte array properties: only a Byte array or Nothing
                ' passes.
                Return DirectCast(GetValue(CInt(ActivationFieldIndex.Activationtp), True), Byte())
            End Get
            Set(ByVal value As Byte())
                SetValue(CInt(ActivationFieldIndex.Activationtp), value)
            End Set
        End Property

        ''' <summary>The Activatione property of the Entity Activation<br/><br/></summary>
        Public Overridable Property Activatione() As Byte()
            Get
                ' Same cast rule: a stored value that is not a Byte array throws
                ' InvalidCastException.
                Return DirectCast(GetValue(CInt(ActivationFieldIndex.Activatione), True), Byte())
            End Get
            Set(ByVal value As Byte())
                SetValue(CInt(ActivationFieldIndex.Activatione), value)
            End Set
        End Property

        ''' <summary>Gets the type of the hierarchy this entity is in.</summary>
        <Browsable(False), System.Xml.Serialization.XmlIgnoreAttribute()> _
        Protected Overrides ReadOnly Property LLBLGenProIsInHierarchyOfType() As InheritanceHierarchyType
            Get
                Return InheritanceHierarchyType.None
            End Get
        End Property

        ''' <summary>Gets whether this entity is a subtype.</summary>
        <Browsable(False), System.Xml.Serialization.XmlIgnoreAttribute()> _
        Protected Overrides ReadOnly Property LLBLGenProIsSubType() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Returns the EntityType value for the entity of this instance.</summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> _
        Public Overrides ReadOnly Property LLBLGenProEntityTypeValue() As Integer
            Get
                ' Fixed per type: Activation returns 0 and Appinfo returns 1, so this number tells
                ' the two apart.
                Return 0
            End Get
        End Property

        ''' <summary>Member names of this entity.</summary>
        Public NotInheritable Class MemberNames
            Private Sub New()
            End Sub
        End Class

    End Class
End Namespace
