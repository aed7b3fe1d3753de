' Stand-in for LLBLGen Pro's ORMSupportClasses metadata: field info and persistence info with their provider
' bases, the inheritance info provider base (no entity hierarchies here), type defaults, the config reader,
' the Context, and the enums and marker types the generated code names.
Imports System.ComponentModel
Imports System.Configuration
Imports System.Linq

Namespace SD.LLBLGen.Pro.ORMSupportClasses

    Public Enum EntityState
        [New]
        Fetched
    End Enum

    Public Enum InheritanceHierarchyType
        None
        TargetPerEntity
    End Enum

    Public Enum RelationType
        OneToMany
        ManyToOne
    End Enum

    Public Enum AggregateFunction
        None
    End Enum

    Public Enum ComparisonOperator
        Equal
    End Enum

    Public Enum PredicateExpressionElementType
        Predicate
    End Enum

    Public Enum SerializationOptimization
        None
        Fast
    End Enum

    Public Enum XmlFormatAspect
        Compact
    End Enum

    ' Types the generated code only declares or passes as Nothing.
    Public Interface IValidator
    End Interface

    Public Interface IExpression
    End Interface

    Public Interface ISortExpression
    End Interface

    Public Interface IGroupByCollection
    End Interface

    Public Interface IConcurrencyPredicateFactory
    End Interface

    Public Interface IInheritanceInfo
    End Interface

    Public Class ExcludeIncludeFieldsList
    End Class

    Public Interface ITypeDefaultValue
        Function DefaultValue(defaultValueType As Type) As Object
    End Interface

    Public NotInheritable Class SerializationHelper
        Private Sub New()
        End Sub

        Public Shared Property Optimization As SerializationOptimization
    End Class

    ''' <summary>Names the entity type a collection property holds.</summary>
    <AttributeUsage(AttributeTargets.Property)>
    Public Class TypeContainedAttribute
        Inherits Attribute

        Public Sub New(typeContained As Type)
            Me.TypeContained = typeContained
        End Sub

        Public ReadOnly Property TypeContained As Type
    End Class

    Public NotInheritable Class ConfigFileHelper
        Private Sub New()
        End Sub

        ''' <summary>The value under keyName in appSettings, else in connectionStrings; empty when neither has it.</summary>
        Public Shared Function ReadConnectionStringFromConfig(keyName As String) As String
            Dim value As String = ConfigurationManager.AppSettings(keyName)
            If value Is Nothing AndAlso ConfigurationManager.ConnectionStrings(keyName) IsNot Nothing Then
                value = ConfigurationManager.ConnectionStrings(keyName).ConnectionString
            End If
            Return If(value, String.Empty)
        End Function
    End Class

    ''' <summary>Keeps one instance per entity type and primary key.</summary>
    Public Class Context
        Private ReadOnly _entities As New Dictionary(Of String, IEntityCore)

        ''' <summary>The instance this context already holds for the entity's type and key, else the entity itself, which it then holds.</summary>
        Public Function [Get](entity As IEntityCore) As IEntityCore
            Dim key As String = entity.GetType().FullName & "|" & DirectCast(entity, EntityCore).FieldsCore.PrimaryKeyText()
            Dim known As IEntityCore = Nothing
            If _entities.TryGetValue(key, known) Then Return known
            _entities.Add(key, entity)
            Return entity
        End Function
    End Class

    Public Interface IFieldInfo
        ReadOnly Property Name As String
        ReadOnly Property ContainingObjectName As String
        ReadOnly Property DataType As Type
        ReadOnly Property IsPrimaryKey As Boolean
        ReadOnly Property IsForeignKey As Boolean
        ReadOnly Property FieldIndex As Integer
    End Interface

    <Serializable()>
    Friend Class FieldInfo
        Implements IFieldInfo

        Public Sub New(containingObjectName As String, name As String, dataType As Type, isPrimaryKey As Boolean, isForeignKey As Boolean, fieldIndex As Integer)
            Me.ContainingObjectName = containingObjectName
            Me.Name = name
            Me.DataType = dataType
            Me.IsPrimaryKey = isPrimaryKey
            Me.IsForeignKey = isForeignKey
            Me.FieldIndex = fieldIndex
        End Sub

        Public ReadOnly Property Name As String Implements IFieldInfo.Name
        Public ReadOnly Property ContainingObjectName As String Implements IFieldInfo.ContainingObjectName
        Public ReadOnly Property DataType As Type Implements IFieldInfo.DataType
        Public ReadOnly Property IsPrimaryKey As Boolean Implements IFieldInfo.IsPrimaryKey
        Public ReadOnly Property IsForeignKey As Boolean Implements IFieldInfo.IsForeignKey
        Public ReadOnly Property FieldIndex As Integer Implements IFieldInfo.FieldIndex
    End Class

    ''' <summary>Where a field is stored: table, column and the provider's type code (FbDbType here).</summary>
    Public Interface IFieldPersistenceInfo
        ReadOnly Property SourceObjectName As String
        ReadOnly Property SourceColumnName As String
        ReadOnly Property SourceColumnDbType As Integer
    End Interface

    <Serializable()>
    Friend Class FieldPersistenceInfo
        Implements IFieldPersistenceInfo

        Public Sub New(sourceObjectName As String, sourceColumnName As String, sourceColumnDbType As Integer)
            Me.SourceObjectName = sourceObjectName
            Me.SourceColumnName = sourceColumnName
            Me.SourceColumnDbType = sourceColumnDbType
        End Sub

        Public ReadOnly Property SourceObjectName As String Implements IFieldPersistenceInfo.SourceObjectName
        Public ReadOnly Property SourceColumnName As String Implements IFieldPersistenceInfo.SourceColumnName
        Public ReadOnly Property SourceColumnDbType As Integer Implements IFieldPersistenceInfo.SourceColumnDbType
    End Class

    Public Interface IFieldInfoProvider
        Function GetFieldInfo(elementName As String, fieldIndex As Integer) As IFieldInfo
        Function GetFieldInfo(elementName As String, elementFieldName As String) As IFieldInfo
        Function GetEntityFields(inheritanceInfoProviderToUse As IInheritanceInfoProvider, persistenceInfoProviderToUse As IPersistenceInfoProvider, elementName As String) As IEntityFields
        Function GetEntityFields(inheritanceInfoProviderToUse As IInheritanceInfoProvider, elementName As String) As IEntityFields2
    End Interface

    ''' <summary>Holds the field infos of every entity, in field index order, and makes new field sets from them.</summary>
    Public Class FieldInfoProviderBase
        Implements IFieldInfoProvider

        Private _infos As Dictionary(Of String, List(Of IFieldInfo))

        Protected Sub InitClass(amountOfElements As Integer)
            _infos = New Dictionary(Of String, List(Of IFieldInfo))(amountOfElements)
        End Sub

        Protected Sub AddElementFieldInfo(elementName As String, elementFieldName As String, dataType As Type, isPrimaryKey As Boolean, isForeignKey As Boolean, isReadOnly As Boolean, isNullable As Boolean, fieldIndex As Integer, maxLength As Integer, scale As Integer, precision As Integer)
            If Not _infos.ContainsKey(elementName) Then _infos.Add(elementName, New List(Of IFieldInfo))
            ' Only the name, type, key flags and index are kept. The read-only and nullable flags,
            ' maximum length, scale and precision are dropped, unlike LLBLGen Pro, whose field
            ' infos keep and expose them.
            _infos(elementName).Add(New FieldInfo(elementName, elementFieldName, dataType, isPrimaryKey, isForeignKey, fieldIndex))
        End Sub

        ''' <summary>Puts every entity's fields in field index order. There are no hierarchies to merge.</summary>
        Protected Sub ConstructElementFieldStructures(inheritanceInfoProviderToUse As IInheritanceInfoProvider)
            For Each infos As List(Of IFieldInfo) In _infos.Values
                infos.Sort(Function(a, b) a.FieldIndex.CompareTo(b.FieldIndex))
            Next
        End Sub

        Public Function GetFieldInfo(elementName As String, fieldIndex As Integer) As IFieldInfo Implements IFieldInfoProvider.GetFieldInfo
            Return _infos(elementName)(fieldIndex)
        End Function

        Public Function GetFieldInfo(elementName As String, elementFieldName As String) As IFieldInfo Implements IFieldInfoProvider.GetFieldInfo
            Return _infos(elementName).First(Function(info) info.Name = elementFieldName)
        End Function

        ''' <summary>New, empty SelfServicing fields of the entity, each with the persistence info it maps onto.</summary>
        Public Function GetEntityFields(inheritanceInfoProviderToUse As IInheritanceInfoProvider, persistenceInfoProviderToUse As IPersistenceInfoProvider, elementName As String) As IEntityFields Implements IFieldInfoProvider.GetEntityFields
            Dim infos As List(Of IFieldInfo) = _infos(elementName)
            Dim fields As New EntityFields(infos.Count, inheritanceInfoProviderToUse, Nothing)
            For i As Integer = 0 To infos.Count - 1
                fields(i) = New EntityField(infos(i), persistenceInfoProviderToUse.GetFieldPersistenceInfo(elementName, infos(i).Name))
            Next
            Return fields
        End Function

        ''' <summary>New, empty Adapter fields of the entity; the adapter looks up their persistence info itself.</summary>
        Public Function GetEntityFields(inheritanceInfoProviderToUse As IInheritanceInfoProvider, elementName As String) As IEntityFields2 Implements IFieldInfoProvider.GetEntityFields
            Dim infos As List(Of IFieldInfo) = _infos(elementName)
            Dim fields As New EntityFields2(infos.Count, inheritanceInfoProviderToUse, Nothing)
            For i As Integer = 0 To infos.Count - 1
                fields(i) = New EntityField2(infos(i))
            Next
            Return fields
        End Function
    End Class

    Public Interface IPersistenceInfoProvider
        Function GetFieldPersistenceInfo(elementName As String, elementFieldName As String) As IFieldPersistenceInfo
    End Interface

    ''' <summary>Holds the table and column every entity field maps onto. Catalog and schema mean nothing to Firebird.</summary>
    Public Class PersistenceInfoProviderBase
        Implements IPersistenceInfoProvider

        Private _tables As Dictionary(Of String, String)
        Private _columns As Dictionary(Of String, IFieldPersistenceInfo)

        Protected Sub InitClass(amountOfElements As Integer)
            _tables = New Dictionary(Of String, String)(amountOfElements)
            _columns = New Dictionary(Of String, IFieldPersistenceInfo)
        End Sub

        Protected Sub AddElementMapping(elementName As String, catalogName As String, schemaName As String, elementTargetName As String, amountOfFields As Integer)
            _tables.Add(elementName, elementTargetName)
        End Sub

        Protected Sub AddElementFieldMapping(elementName As String, elementFieldName As String, sourceColumnName As String, isSourceColumnNullable As Boolean, sourceColumnDbType As Integer, sourceColumnMaxLength As Integer, sourceColumnScale As Integer, sourceColumnPrecision As Integer, isIdentity As Boolean, identityValueSequenceName As String, typeConverterToUse As TypeConverter, actualDotNetType As Type, fieldIndex As Integer)
            ' Only the table, column and provider type code are stored. Nullability, length,
            ' scale, precision, the identity flag, the sequence name, the type converter and the
            ' actual .NET type are dropped, unlike LLBLGen Pro, whose persistence info keeps them.
            _columns.Add(elementName & "." & elementFieldName, New FieldPersistenceInfo(_tables(elementName), sourceColumnName, sourceColumnDbType))
        End Sub

        Public Function GetFieldPersistenceInfo(elementName As String, elementFieldName As String) As IFieldPersistenceInfo Implements IPersistenceInfoProvider.GetFieldPersistenceInfo
            Return _columns(elementName & "." & elementFieldName)
        End Function
    End Class

    Public Interface IInheritanceInfoProvider
        Function GetInheritanceInfo(entityName As String, forPkSide As Boolean) As IInheritanceInfo
        Function GetHierarchyRelations(entityName As String) As IRelationCollection
        Function GetEntityFactory(entityName As String, fieldValues As Object(), entityFieldStartIndexesPerEntity As Dictionary(Of String, Integer)) As IEntityFactoryCore
        Function GetEntityTypeFilter(entityName As String, negate As Boolean) As IPredicateExpression
    End Interface

    ''' <summary>
    ''' The generated models have no entity hierarchies: every entity stands alone, so there is no inheritance
    ''' info, no hierarchy relation, no subtype factory to pick and no type filter to add.
    ''' </summary>
    Public MustInherit Class InheritanceInfoProviderBase
        Implements IInheritanceInfoProvider

        Protected Sub BuildHierarchyInfoStore()
        End Sub

        Public MustOverride Function GetEntityFields(entityName As String) As IEntityFieldCore()

        Public Function GetInheritanceInfo(entityName As String, forPkSide As Boolean) As IInheritanceInfo Implements IInheritanceInfoProvider.GetInheritanceInfo
            Return Nothing
        End Function

        Public Function GetHierarchyRelations(entityName As String) As IRelationCollection Implements IInheritanceInfoProvider.GetHierarchyRelations
            Return New RelationCollection()
        End Function

        Public Function GetEntityFactory(entityName As String, fieldValues As Object(), entityFieldStartIndexesPerEntity As Dictionary(Of String, Integer)) As IEntityFactoryCore Implements IInheritanceInfoProvider.GetEntityFactory
            Return Nothing
        End Function

        Public Function GetEntityTypeFilter(entityName As String, negate As Boolean) As IPredicateExpression Implements IInheritanceInfoProvider.GetEntityTypeFilter
            Return Nothing
        End Function
    End Class
End Namespace
