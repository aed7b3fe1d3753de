' Stand-in for LLBLGen Pro's entity fields: EntityField (SelfServicing, carrying its persistence info),
' EntityField2 (Adapter) and the EntityFields / EntityFields2 sets an entity holds, with each field's
' current value, the value read from the database and whether it changed.
Imports System.Linq

Namespace SD.LLBLGen.Pro.ORMSupportClasses

    Public Interface IEntityFieldCore
        ReadOnly Property Name As String
        ReadOnly Property ContainingObjectName As String
        ReadOnly Property DataType As Type
        ReadOnly Property IsPrimaryKey As Boolean
        ReadOnly Property IsForeignKey As Boolean
        ReadOnly Property CurrentValue As Object
        Property IsChanged As Boolean
        ''' <summary>True when the value read from the database (none yet for a new entity) is null.</summary>
        ReadOnly Property IsNull As Boolean
        ''' <summary>Sets the current value without marking the field changed.</summary>
        Sub ForcedCurrentValueWrite(value As Object)
        Property ExpressionToApply As IExpression
        Property AggregateFunctionToApply As AggregateFunction
    End Interface

    Public Interface IEntityField
        Inherits IEntityFieldCore
    End Interface

    Public Interface IEntityField2
        Inherits IEntityFieldCore
    End Interface

    <Serializable()>
    Public MustInherit Class EntityFieldCore
        Implements IEntityFieldCore

        Private ReadOnly _info As IFieldInfo
        Private _currentValue As Object
        Private _dbValue As Object

        Protected Sub New(fieldInfo As IFieldInfo)
            _info = fieldInfo
        End Sub

        Public ReadOnly Property Name As String Implements IEntityFieldCore.Name
            Get
                Return _info.Name
            End Get
        End Property

        Public ReadOnly Property ContainingObjectName As String Implements IEntityFieldCore.ContainingObjectName
            Get
                Return _info.ContainingObjectName
            End Get
        End Property

        Public ReadOnly Property DataType As Type Implements IEntityFieldCore.DataType
            Get
                Return _info.DataType
            End Get
        End Property

        Public ReadOnly Property IsPrimaryKey As Boolean Implements IEntityFieldCore.IsPrimaryKey
            Get
                Return _info.IsPrimaryKey
            End Get
        End Property

        Public ReadOnly Property IsForeignKey As Boolean Implements IEntityFieldCore.IsForeignKey
            Get
                Return _info.IsForeignKey
            End Get
        End Property

        Public ReadOnly Property CurrentValue As Object Implements IEntityFieldCore.CurrentValue
            Get
                Return _currentValue
            End Get
        End Property

        Public Property IsChanged As Boolean Implements IEntityFieldCore.IsChanged

        Public ReadOnly Property IsNull As Boolean Implements IEntityFieldCore.IsNull
            Get
                Return _dbValue Is Nothing
            End Get
        End Property

        Public Sub ForcedCurrentValueWrite(value As Object) Implements IEntityFieldCore.ForcedCurrentValueWrite
            _currentValue = value
        End Sub

        Public Property ExpressionToApply As IExpression Implements IEntityFieldCore.ExpressionToApply
        Public Property AggregateFunctionToApply As AggregateFunction Implements IEntityFieldCore.AggregateFunctionToApply

        ''' <summary>The value is what the database holds: current and database value alike, not changed.</summary>
        Friend Sub AcceptValue(value As Object)
            _currentValue = value
            _dbValue = value
            IsChanged = False
        End Sub
    End Class

    <Serializable()>
    Public Class EntityField
        Inherits EntityFieldCore
        Implements IEntityField

        Public Sub New(fieldInfo As IFieldInfo, persistenceInfo As IFieldPersistenceInfo)
            MyBase.New(fieldInfo)
            Me.PersistenceInfo = persistenceInfo
        End Sub

        Friend ReadOnly Property PersistenceInfo As IFieldPersistenceInfo
    End Class

    <Serializable()>
    Public Class EntityField2
        Inherits EntityFieldCore
        Implements IEntityField2

        Public Sub New(fieldInfo As IFieldInfo)
            MyBase.New(fieldInfo)
        End Sub
    End Class

    Public Interface IEntityFieldsCore
        ReadOnly Property Count As Integer
        Property State As EntityState
        Property IsDirty As Boolean
    End Interface

    Public Interface IEntityFields
        Inherits IEntityFieldsCore
        Default Property Item(index As Integer) As IEntityField
    End Interface

    Public Interface IEntityFields2
        Inherits IEntityFieldsCore
        Default Property Item(index As Integer) As IEntityField2
    End Interface

    ''' <summary>The fields of one entity (or of a resultset), in field index order.</summary>
    <Serializable()>
    Public MustInherit Class EntityFieldsCore
        Implements IEntityFieldsCore

        Friend ReadOnly Items As IEntityFieldCore()

        Protected Sub New(amountOfFields As Integer)
            Items = New IEntityFieldCore(amountOfFields - 1) {}
        End Sub

        Public ReadOnly Property Count As Integer Implements IEntityFieldsCore.Count
            Get
                Return Items.Length
            End Get
        End Property

        Public Property State As EntityState Implements IEntityFieldsCore.State
        Public Property IsDirty As Boolean Implements IEntityFieldsCore.IsDirty

        ''' <summary>Puts a field at a position of a resultset, with the aggregate to apply; the aliases are not used here.</summary>
        Public Sub DefineField(fieldToDefine As IEntityFieldCore, indexInResultset As Integer, fieldAlias As String, entityAlias As String, aggregateFunctionToApply As AggregateFunction)
            fieldToDefine.AggregateFunctionToApply = aggregateFunctionToApply
            Items(indexInResultset) = fieldToDefine
        End Sub

        Friend Function Field(index As Integer) As EntityFieldCore
            Return DirectCast(Items(index), EntityFieldCore)
        End Function

        Friend Function FieldByName(name As String) As EntityFieldCore
            Return DirectCast(Items.First(Function(f) f.Name = name), EntityFieldCore)
        End Function

        ''' <summary>A row read from the database: every field holds its value and nothing counts as changed.</summary>
        Friend Sub AcceptRow(values As Object())
            For i As Integer = 0 To Items.Length - 1
                Field(i).AcceptValue(values(i))
            Next
            State = EntityState.Fetched
            IsDirty = False
        End Sub

        ''' <summary>After a save, the current values are what the database holds.</summary>
        Friend Sub AcceptChanges()
            AcceptRow(Items.Select(Function(f) f.CurrentValue).ToArray())
        End Sub

        ''' <summary>The fields an INSERT writes (all that hold a value) or an UPDATE writes (the changed ones).</summary>
        Friend Function FieldsToWrite(changedOnly As Boolean) As List(Of IEntityFieldCore)
            Return Items.Where(Function(f) If(changedOnly, f.IsChanged, f.CurrentValue IsNot Nothing)).ToList()
        End Function

        ''' <summary>Primary key field = its current value, for each primary key field.</summary>
        Friend Function PrimaryKeyFilter(persistenceInfoOf As Func(Of IEntityFieldCore, IFieldPersistenceInfo)) As PredicateExpression
            Dim filter As New PredicateExpression()
            For Each keyField As IEntityFieldCore In Items.Where(Function(f) f.IsPrimaryKey)
                filter.Add(New FieldCompareValuePredicate(keyField, persistenceInfoOf(keyField), ComparisonOperator.Equal, keyField.CurrentValue))
            Next
            Return filter
        End Function

        Friend Function PrimaryKeyText() As String
            Return String.Join("|", Items.Where(Function(f) f.IsPrimaryKey).Select(Function(f) Convert.ToString(f.CurrentValue)))
        End Function
    End Class

    <Serializable()>
    Public Class EntityFields
        Inherits EntityFieldsCore
        Implements IEntityFields

        Public Sub New(amountOfFields As Integer)
            MyBase.New(amountOfFields)
        End Sub

        ''' <summary>With no entity hierarchies the provider and start indexes add nothing.</summary>
        Public Sub New(amountOfFields As Integer, inheritanceInfoProviderToUse As IInheritanceInfoProvider, entityFieldStartIndexesPerEntity As Dictionary(Of String, Integer))
            MyBase.New(amountOfFields)
        End Sub

        Default Public Property Item(index As Integer) As IEntityField Implements IEntityFields.Item
            Get
                Return DirectCast(Items(index), IEntityField)
            End Get
            Set(value As IEntityField)
                Items(index) = value
            End Set
        End Property
    End Class

    <Serializable()>
    Public Class EntityFields2
        Inherits EntityFieldsCore
        Implements IEntityFields2

        ''' <summary>With no entity hierarchies the provider and start indexes add nothing.</summary>
        Public Sub New(amountOfFields As Integer, inheritanceInfoProviderToUse As IInheritanceInfoProvider, entityFieldStartIndexesPerEntity As Dictionary(Of String, Integer))
            MyBase.New(amountOfFields)
        End Sub

        Default Public Property Item(index As Integer) As IEntityField2 Implements IEntityFields2.Item
            Get
                Return DirectCast(Items(index), IEntityField2)
            End Get
            Set(value As IEntityField2)
                Items(index) = value
            End Set
        End Property
    End Class
End Namespace
