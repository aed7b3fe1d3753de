' Stand-in for the part of LLBLGen Pro's EntityBase and EntityBase2 that both share: the entity's fields,
' reading a field (the type default for a null one) and writing it (marking it changed), new and dirty state,
' property change notification, the AfterSave event, keeping foreign key fields in step with a related entity,
' and saving an entity with the entities it depends on and its member collections.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace SD.LLBLGen.Pro.ORMSupportClasses

    Public Interface IEntityCore
        Inherits INotifyPropertyChanged
        Property IsNew As Boolean
        Property IsDirty As Boolean
    End Interface

    ''' <summary>Implemented by the entity collections: the member of their items that points back to the entity holding the collection.</summary>
    Friend Interface IContainedCollection
        ReadOnly Property ContainingEntityFieldName As String
    End Interface

    <Serializable()>
    Public MustInherit Class EntityCore
        Implements IEntityCore

        Friend FieldsCore As EntityFieldsCore
        Private _activeContext As Context
        <NonSerialized()> Private _typeDefaults As ITypeDefaultValue
        ''' <summary>Related entities on the primary key side whose key values this entity's foreign key fields follow.</summary>
        <NonSerialized()> Private ReadOnly _keySources As New Dictionary(Of EntityCore, IEntityRelation)

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        Public Event AfterSave As EventHandler

        Protected Sub New()
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
        End Sub

        <Browsable(False)>
        Public Property IsNew As Boolean Implements IEntityCore.IsNew

        <Browsable(False)>
        Public Property IsDirty As Boolean Implements IEntityCore.IsDirty
            Get
                Return FieldsCore IsNot Nothing AndAlso FieldsCore.IsDirty
            End Get
            Set(value As Boolean)
                FieldsCore.IsDirty = value
            End Set
        End Property

        <Browsable(False)>
        Public Property Validator As IValidator

        ''' <summary>True once the entity's row was deleted.</summary>
        <Browsable(False)>
        Public Property MarkedForDeletion As Boolean

        <Browsable(False)>
        Public Property ActiveContext As Context
            Get
                Return _activeContext
            End Get
            Set(value As Context)
                _activeContext = value
                If value IsNot Nothing Then AddInternalsToContext()
            End Set
        End Property

        ''' <summary>This stand-in serializes no entity, so it is never serializing or deserializing.</summary>
        Protected ReadOnly Property IsSerializing As Boolean
        Protected ReadOnly Property IsDeserializing As Boolean

        Protected ReadOnly Property InDesignMode As Boolean
            Get
                Return LicenseManager.UsageMode = LicenseUsageMode.Designtime
            End Get
        End Property

        ''' <summary>The field's current value; for a null field, with returnDefaultIfNull, the default of its type.</summary>
        Protected Function GetValue(fieldIndex As Integer, returnDefaultIfNull As Boolean) As Object
            Dim field As EntityFieldCore = FieldsCore.Field(fieldIndex)
            If field.CurrentValue Is Nothing AndAlso returnDefaultIfNull Then
                If _typeDefaults Is Nothing Then _typeDefaults = CreateTypeDefaultValueProvider()
                Return _typeDefaults.DefaultValue(field.DataType)
            End If
            Return field.CurrentValue
        End Function

        ''' <summary>Stores a new value and marks the field changed and the entity dirty; a changed foreign key field desyncs its related entity.</summary>
        Protected Function SetValue(fieldIndex As Integer, value As Object, Optional performDesyncForFKFields As Boolean = True) As Boolean
            Dim field As EntityFieldCore = FieldsCore.Field(fieldIndex)
            If Object.Equals(field.CurrentValue, value) Then Return False
            ChangeValue(field, value)
            If performDesyncForFKFields AndAlso field.IsForeignKey Then PerformDesyncSetupFKFieldChange(fieldIndex)
            Return True
        End Function

        Private Sub ChangeValue(field As EntityFieldCore, value As Object)
            field.ForcedCurrentValueWrite(value)
            field.IsChanged = True
            FieldsCore.IsDirty = True
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(field.Name))
        End Sub

        Protected Function CheckIfCurrentFieldValueIsNull(fieldIndex As Integer) As Boolean
            Return FieldsCore.Field(fieldIndex).CurrentValue Is Nothing
        End Function

        ' Hooks for the generated code; the base itself has nothing to do at these points.
        Protected Overridable Sub OnInitializing()
        End Sub

        Protected Overridable Sub OnInitialized()
        End Sub

        Protected Overridable Sub PerformDependencyInjection()
        End Sub

        Protected Overridable Sub OnInitClassMembersComplete()
        End Sub

        Protected Overridable Sub OnFetch()
        End Sub

        Protected Overridable Sub OnFetchComplete()
        End Sub

        Protected Overridable Sub OnRelatedEntitySet(relatedEntity As IEntityCore, fieldName As String)
        End Sub

        Protected Overridable Sub OnRelatedEntityUnset(relatedEntity As IEntityCore, fieldName As String)
        End Sub

        Protected Overridable Sub PerformDesyncSetupFKFieldChange(fieldIndex As Integer)
        End Sub

        Public Overridable Sub GetObjectData(info As SerializationInfo, context As StreamingContext)
        End Sub

        Protected MustOverride Function CreateTypeDefaultValueProvider() As ITypeDefaultValue
        Protected MustOverride Sub AddInternalsToContext()
        Public MustOverride Function GetRelatedData() As Dictionary(Of String, Object)
        Public MustOverride Function GetAllRelations() As List(Of IEntityRelation)
        Public MustOverride ReadOnly Property CustomPropertiesOfType As Dictionary(Of String, String)
        Public MustOverride ReadOnly Property FieldsCustomPropertiesOfType As Dictionary(Of String, Dictionary(Of String, String))
        Protected MustOverride ReadOnly Property LLBLGenProIsInHierarchyOfType As InheritanceHierarchyType
        Protected MustOverride ReadOnly Property LLBLGenProIsSubType As Boolean
        Public MustOverride ReadOnly Property LLBLGenProEntityTypeValue As Integer

        ''' <summary>Calls the entity's UnsetRelatedEntity(relatedEntity, fieldName, False).</summary>
        Friend MustOverride Sub UnsetRelatedCore(relatedEntity As EntityCore, fieldName As String)
        ''' <summary>The entities to save before this one.</summary>
        Friend MustOverride Function DependentEntities() As IEnumerable
        ''' <summary>The collections whose entities are saved after this one.</summary>
        Friend MustOverride Function MemberCollections() As IEnumerable

        ''' <summary>
        ''' Links relatedEntity: follows its property changes with handler and, when it is on the primary key side,
        ''' copies its key values into this entity's foreign key fields, now and whenever it is saved.
        ''' </summary>
        Protected Sub PerformSetupSyncRelatedEntity(relatedEntity As EntityCore, handler As PropertyChangedEventHandler, fieldName As String, relation As IEntityRelation, relatedIsOnPkSide As Boolean, alreadyFetched As Boolean, forceChangeProperties As String())
            PerformSetupSyncRelatedEntity(relatedEntity, handler, fieldName, relation, relatedIsOnPkSide, forceChangeProperties)
        End Sub

        Protected Sub PerformSetupSyncRelatedEntity(relatedEntity As EntityCore, handler As PropertyChangedEventHandler, fieldName As String, relation As IEntityRelation, relatedIsOnPkSide As Boolean, forceChangeProperties As String())
            If relatedEntity Is Nothing Then Return
            AddHandler relatedEntity.PropertyChanged, handler
            If Not relatedIsOnPkSide Then Return
            _keySources(relatedEntity) = relation
            AddHandler relatedEntity.AfterSave, AddressOf OnEntityAfterSave
            TakeKeyValues(relatedEntity, relation)
        End Sub

        ''' <summary>
        ''' Unlinks relatedEntity: stops following it, with signalRelatedEntity asks it to drop this entity from its
        ''' member relatedFieldName, and with resetFKFields clears this entity's foreign key fields.
        ''' </summary>
        Protected Sub PerformDesetupSyncRelatedEntity(relatedEntity As EntityCore, handler As PropertyChangedEventHandler, fieldName As String, relation As IEntityRelation, relatedIsOnPkSide As Boolean, signalRelatedEntity As Boolean, relatedFieldName As String, resetFKFields As Boolean, fkFieldIndexes As Integer())
            If relatedEntity Is Nothing Then Return
            RemoveHandler relatedEntity.PropertyChanged, handler
            If _keySources.Remove(relatedEntity) Then RemoveHandler relatedEntity.AfterSave, AddressOf OnEntityAfterSave
            If signalRelatedEntity Then relatedEntity.UnsetRelatedCore(Me, relatedFieldName)
            If Not resetFKFields Then Return
            For Each fieldIndex As Integer In fkFieldIndexes
                If FieldsCore.Field(fieldIndex).CurrentValue IsNot Nothing Then ChangeValue(FieldsCore.Field(fieldIndex), Nothing)
            Next
        End Sub

        ''' <summary>A related entity on the primary key side was saved: its key values may have changed.</summary>
        Protected Overridable Sub OnEntityAfterSave(sender As Object, e As EventArgs)
            Dim relation As IEntityRelation = Nothing
            If _keySources.TryGetValue(DirectCast(sender, EntityCore), relation) Then TakeKeyValues(DirectCast(sender, EntityCore), relation)
        End Sub

        Private Sub TakeKeyValues(relatedEntity As EntityCore, relation As IEntityRelation)
            Dim pairs As EntityRelation = DirectCast(relation, EntityRelation)
            For i As Integer = 0 To pairs.PkFields.Count - 1
                Dim foreignKey As EntityFieldCore = FieldsCore.FieldByName(pairs.FkFields(i).Name)
                Dim value As Object = relatedEntity.FieldsCore.FieldByName(pairs.PkFields(i).Name).CurrentValue
                If Not Object.Equals(foreignKey.CurrentValue, value) Then ChangeValue(foreignKey, value)
            Next
        End Sub

        ''' <summary>Removes relatedEntity from a member collection; with signal, relatedEntity drops its reference back.</summary>
        Friend Sub RemoveRelated(collection As IList, relatedEntity As EntityCore, signalRelatedEntityManyToOne As Boolean)
            collection.Remove(relatedEntity)
            If signalRelatedEntityManyToOne Then relatedEntity.UnsetRelatedCore(Me, DirectCast(collection, IContainedCollection).ContainingEntityFieldName)
        End Sub

        ''' <summary>
        ''' Saves this entity when it is new or dirty, write doing the INSERT or UPDATE; IsNew turns False only after
        ''' that succeeded. With recurse, the new or dirty entities this one depends on are saved before it and those
        ''' in its member collections after it. saving holds the entities of this save, so none is saved twice.
        ''' </summary>
        Friend Function SaveGraph(recurse As Boolean, saving As HashSet(Of EntityCore), write As Func(Of EntityCore, Boolean)) As Boolean
            If Not saving.Add(Me) Then Return True
            If recurse Then
                For Each entity As EntityCore In DependentEntities()
                    If entity.IsNew OrElse entity.IsDirty Then entity.SaveGraph(True, saving, write)
                Next
            End If
            If IsNew OrElse IsDirty Then
                If Not write(Me) Then Return False
                IsNew = False
                FieldsCore.AcceptChanges()
                RaiseEvent AfterSave(Me, EventArgs.Empty)
            End If
            If recurse Then
                For Each collection As IEnumerable In MemberCollections()
                    For Each entity As EntityCore In collection
                        If entity.IsNew OrElse entity.IsDirty Then entity.SaveGraph(True, saving, write)
                    Next
                Next
            End If
            Return True
        End Function
    End Class
End Namespace
