Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace EntityClasses
    ''' <summary>Entity class which represents the entity 'Appinfo'.<br/><br/></summary>
    <Serializable()> _
    Public Class AppinfoEntity
        Inherits CommonEntityBase

#Region "Statics"
        ''' <summary>
        ''' Shared by every instance; filled once by the shared constructor, so a change made
        ''' through CustomProperties is seen by all AppinfoEntity objects.
        ''' </summary>
        Private Shared _customProperties As Dictionary(Of String, String)
        Private Shared _fieldsCustomProperties As Dictionary(Of String, Dictionary(Of String, String))
#End Region

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object.</summary>
        ''' <remarks>The entity will be created in the default way: no validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New()
            ' InitClassEmpty must run in every constructor: until it does, Fields is unset and
            ' property setters have no field collection to write to.
            MyBase.New("AppinfoEntity")
            Me.InitClassEmpty(Nothing, Me.CreateFields())
        End Sub

        ''' <summary>Static CTor for setting up custom property hashtables. Is executed before the first instance of this entity class or derived classes is constructed.</summary>
        Shared Sub New()
            ' Runs once per type, before any instance exists, so CustomProperties and
            ' FieldsCustomProperties never return Nothing to an instance.
            Call SetupCustomPropertyHashtables()
        End Sub

        ''' <summary>CTor. Creates a new object, will use the passed <paramref name="fields"/> collection as the field collection of this entity.</summary>
        ''' <remarks>The entity will be created in the default way: no validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal fields As IEntityFields2)
            MyBase.New("AppinfoEntity")
            ' Unlike the other constructors, this one skips CreateFields and passes the caller's
            ' collection straight to InitClassEmpty.
            Me.SetName("AppinfoEntity")
            Me.InitClassEmpty(Nothing, fields)
        End Sub

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object. The <paramref name="validator"/> instance is assigned to the object.</summary>
        ''' <remarks>The entity will be created in the default way: a validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal validator As IValidator)
            MyBase.New("AppinfoEntity")
            Me.InitClassEmpty(validator, Me.CreateFields())
        End Sub

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object. The fields are initialized with values.</summary>
        ''' <param name="apppropertyname">Initializer value for _Apppropertyname</param>
        ''' <remarks>The entity will be created in the default way: no validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal apppropertyname As String)
            MyBase.New("AppinfoEntity")
            Me.InitClassEmpty(Nothing, Me.CreateFields())
            ' Set after InitClassEmpty, because SetValue needs the field collection it assigns;
            ' reversing the two lines would fail.
            Me.Apppropertyname = apppropertyname
        End Sub

        ''' <summary>CTor. Creates a new object, will create a new, empty instance of a <seealso cref="EntityFields2"/> object and implicitly assign that to the object. The fields are initialized with values, a validator is attached.</summary>
        ''' <param name="apppropertyname">Initializer value for _Apppropertyname</param>
        ''' <param name="validator">The validator object for this AppinfoEntity</param>
        ''' <remarks>The entity will be created in the default way: a validator is attached, and the IsNew property is set to true.</remarks>
        Public Sub New(ByVal apppropertyname As String, ByVal validator As IValidator)
            MyBase.New("AppinfoEntity")
            Me.InitClassEmpty(validator, Me.CreateFields())
            Me.Apppropertyname = apppropertyname
        End Sub

#If Not CF Then
        ''' <summary>Protected Constructor for deserialization.</summary>
        <EditorBrowsable(EditorBrowsableState.Never)> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' The fixup runs only when serialization optimization is not Fast; GetObjectData
            ' checks the same setting, so both sides agree.
            If SerializationHelper.Optimization <> SerializationOptimization.Fast Then
                Me.FixupDeserialization(HelperClasses.FieldInfoProviderSingleton.GetInstance())
            End If
        End Sub
#End If

        ''' <summary>Performs a desync-setup of a FK field change.</summary>
        ''' <param name="fieldIndex">The fieldindex of the field for which the FK field has changed.</param>
        Protected Overrides Sub PerformDesyncSetupFKFieldChange(ByVal fieldIndex As Integer)
            MyBase.PerformDesyncSetupFKFieldChange(fieldIndex)
        End Sub


        <EditorBrowsable(EditorBrowsableState.Never)> _
        Public Overrides Sub SetRelatedEntityProperty(ByVal propertyName As String, ByVal entity As IEntity2)
            ' No case names a related entity, so every name falls to Case Else and the call
            ' changes nothing.
            Select Case propertyName
                Case Else
            End Select
        End Sub

        <EditorBrowsable(EditorBrowsableState.Never)> _
        Protected Overrides Function CheckOneWayRelations(ByVal propertyName As String) As Boolean
            Dim amountConstraintsIncremented As Integer = 0

            ' A Nothing name asks about all relations at once; the counter stays 0 here, so the
            ' answer comes from the base alone.
            Select Case propertyName
                Case Nothing
                    Return (amountConstraintsIncremented > 0) Or MyBase.CheckOneWayRelations(Nothing)
                Case Else
                    Return MyBase.CheckOneWayRelations(propertyName)
            End Select
        End Function


        <EditorBrowsable(EditorBrowsableState.Never)> _
        Public Overrides Sub SetRelatedEntity(ByVal relatedEntity As IEntity2, ByVal fieldName As String)
            ' As in SetRelatedEntityProperty, every field name falls to Case Else and nothing is
            ' set.
            Select Case fieldName
                Case Else
            End Select
        End Sub

        <EditorBrowsable(EditorBrowsableState.Never)> _
        Public Overrides Sub UnsetRelatedEntity(ByVal relatedEntity As IEntity2, ByVal fieldName As String, ByVal signalRelatedEntityManyToOne As Boolean)
            Select Case fieldName
                Case Else
            End Select
        End Sub

        ''' <summary>Gets the dependent related entity objects through corresponding FK fields</summary>
        ''' <returns>List of all dependent entity objects</returns>
        Public Overrides Function GetDependingRelatedEntities() As List(Of IEntity2)
            Dim toReturn As New List(Of IEntity2)()

            ' A new empty list on each call, so a caller that adds to it changes no state of this
            ' entity.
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
            ' The base call runs for every optimization setting, so all serialized state passes
            ' through it.
            MyBase.GetObjectData(info, context)
        End Sub
#End If

        ''' <summary>Tests the original value of a field for Null</summary>
        ''' <param name="fieldIndex">Index of the field to test</param>
        ''' <returns>true in case field is null, false otherwise</returns>
        Public Function TestOriginalFieldValueForNull(ByVal fieldIndex As AppinfoFieldIndex) As Boolean
            ' Reads the field object's IsNull flag, unlike TestCurrentFieldValueForNull, which
            ' asks the base about the current value.
            Return Me.Fields(CInt(fieldIndex)).IsNull
        End Function

        ''' <summary>Tests the current value of a field for Null</summary>
        ''' <param name="fieldIndex">Index of the field to test</param>
        ''' <returns>true in case field is null, false otherwise</returns>
        Public Function TestCurrentFieldValueForNull(ByVal fieldIndex As AppinfoFieldIndex) As Boolean
            Return Me.CheckIfCurrentFieldValueIsNull(CInt(fieldIndex))
        End Function


        ''' <summary>Creates list with all relations of this entity with other entities</summary>
        ''' <returns>List with IEntityRelation objects which describe all relations of this entity with other entities</returns>
        Public Overrides Function GetAllRelations() As List(Of IEntityRelation)
            ' Builds a new relations object on each call; nothing is cached here.
            Return (New RelationClasses.AppinfoRelations()).GetAllRelations()
        End Function
        ''' <summary>
        ''' Called from the constructors, so an override runs before a derived class's constructor
        ''' body and must not rely on its fields.
        ''' </summary>
        Protected Overridable Function CreateFields() As IEntityFields2
            Return FactoryClasses.EntityFieldsFactory.CreateEntityFieldsObject(EntityType.AppinfoEntity)
        End Function


        ''' <summary>
        ''' Creates the entity factory associated to instances of this entity
        ''' </summary>
        Protected Overrides Function CreateEntityFactory() As IEntityFactory2
            ' Taken from the shared factory cache, so every instance of this type gets the same
            ' factory object.
            Return SD.LLBLGen.Pro.ORMSupportClasses.EntityFactoryCache2.GetEntityFactory(GetType(FactoryClasses.AppinfoEntityFactory))
        End Function


        ''' <summary>
        ''' Adds all entity collections which are member of this entity (and only those which are member) to the collection of entity collections passed in.
        ''' </summary>
        ''' <param name="collectionsQueue">the collection to add the member entity collections to.</param>
        Protected Overrides Sub AddToMemberEntityCollectionsQueue(ByVal collectionsQueue As Queue(Of IEntityCollection2))
            ' Add, Get and Create work on the same queue and must stay in step; none of them
            ' queues anything beyond the base's entries.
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
        End Sub


        ''' <summary>
        ''' Creates the object which supplies default values for the fields of this entity.
        ''' </summary>
        Protected Overrides Function CreateTypeDefaultValueProvider() As ITypeDefaultValue
            ' The defaults from this provider are what the string getters return when their field
            ' is null.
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
            ' Dependency injection runs before OnInitClassMembersComplete, so that hook already
            ' sees injected members.
            Call PerformDependencyInjection()
            OnInitClassMembersComplete()
        End Sub

        ''' <summary>
        ''' Initializes the hashtables for the entity type and entity field custom properties.
        ''' </summary>
        Private Shared Sub SetupCustomPropertyHashtables()
            ' Both dictionaries are replaced, not cleared; this runs only from the shared
            ' constructor.
            _customProperties = New Dictionary(Of String, String)()
            _fieldsCustomProperties = New Dictionary(Of String, Dictionary(Of String, String))()
            Dim fieldHashtable As Dictionary(Of String, String) = Nothing

            fieldHashtable = New Dictionary(Of String, String)()
            ' Keys must match the property names exactly; Dictionary.Add throws on a repeated key,
            ' so a duplicate field name would make the type fail to initialize.
            _fieldsCustomProperties.Add("Apppropertyname", fieldHashtable)
            fieldHashtable = New Dictionary(Of String, String)()
            _fieldsCustomProperties.Add("Propertyvalue", fieldHashtable)
        End Sub

        ''' <summary>
        ''' Initializes the internals which are not persisted to the database. Should be called by every constructor of this entity. 
        ''' </summary>
        ''' <param name="validator">The validator object for this AppinfoEntity</param>
        ''' <param name="fields">Fields of this entity</param>
        Protected Overridable Sub InitClassEmpty(ByVal validator As IValidator, ByVal fields As IEntityFields2)
            ' OnInitializing fires before Fields is assigned, so handlers at this point must not
            ' read field values.
            Me.OnInitializing()

            ' Fields comes first: IsNew, the validator and InitClassMembers all work on an entity
            ' that already has its field collection.
            Me.Fields = fields
            Me.IsNew = True
            Me.Validator = validator

            ' init class member objects
            Me.InitClassMembers()

            ' Raise the OnInitialized event. This should be the last thing this routine does.
            Me.OnInitialized()
        End Sub

        ''' <summary>The relations object holding all relations of this entity with other entity classes.</summary>
        Public Shared ReadOnly Property Relations() As RelationClasses.AppinfoRelations
            Get
                ' Returns a new object on each call, so callers may hold or change it without
                ' affecting others.
                Return New RelationClasses.AppinfoRelations()
            End Get
        End Property

        ''' <summary>The custom properties for this entity type.</summary>
        Public Shared ReadOnly Property CustomProperties() As Dictionary(Of String, String)
            Get
                ' Returns the shared dictionary itself, not a copy.
                Return _customProperties
            End Get
        End Property

        ''' <summary>The custom properties for this entity type.</summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> _
        Public Overrides ReadOnly Property CustomPropertiesOfType() As Dictionary(Of String, String)
            Get
                Return AppinfoEntity.CustomProperties
            End Get
        End Property

        ''' <summary>The custom properties for the type of this entity instance.</summary>
        Public Shared ReadOnly Property FieldsCustomProperties() As Dictionary(Of String, Dictionary(Of String, String))
            Get
                Return _fieldsCustomProperties
            End Get
        End Property

        ''' <summary>The custom properties for the type of this entity instance.</summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> _
        Public Overrides ReadOnly Property FieldsCustomPropertiesOfType() As Dictionary(Of String, Dictionary(Of String, String))
            Get
                Return AppinfoEntity.FieldsCustomProperties
            End Get
        End Property

        ''' <summary>The Apppropertyname property of the Entity Appinfo<br/><br/></summary>
        Public Overridable Property Apppropertyname() As String
            Get
                ' The True argument lets the base return a type default instead of Nothing when
                ' the field is null.
                Return CStr(GetValue(CInt(AppinfoFieldIndex.Apppropertyname), True))
            End Get
            Set(ByVal value As String)
                ' The value is stored through SetValue, so the base records the change and applies
                ' the attached validator, if any.
                SetValue(CInt(AppinfoFieldIndex.Apppropertyname), value)
            End Set
        End Property

        ''' <summary>The Propertyvalue property of the Entity Appinfo<br/><br/></summary>
        Public Overridable Property Propertyvalue() As String
            Get
                Return CStr(GetValue(CInt(AppinfoFieldIndex.Propertyvalue), True))
            End Get
            Set(ByVal value As String)
                SetValue(CInt(AppinfoFieldIndex.Propertyvalue), value)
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
        <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> _
        Protected Overrides ReadOnly Property LLBLGenProIsSubType() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Returns the EntityType value for the entity of this instance.</summary>
        <Browsable(False), System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Overrides ReadOnly Property LLBLGenProEntityTypeValue() As Integer
            Get
                ' Fixed per type: Appinfo returns 1 and Activation returns 0, so this number tells
                ' the two apart.
                Return CInt(EntityType.AppinfoEntity)
            End Get
        End Property

        ''' <summary>Member names of this entity.</summary>
        Public NotInheritable Class MemberNames
            Private Sub New()
            End Sub
        End Class

    End Class
End Namespace
