' Stand-in for LLBLGen Pro's filters, relations and prefetch paths: PredicateExpression with
' FieldCompareValuePredicate (the only predicate the generated code builds; the other field predicate types
' exist for the generated adapter's type switch), RelationPredicateBucket, EntityRelation and the
' SelfServicing and Adapter prefetch path elements.

Namespace SD.LLBLGen.Pro.ORMSupportClasses

    Public Enum PredicateType
        PredicateExpression
        FieldBetweenPredicate
        FieldCompareNullPredicate
        FieldCompareValuePredicate
        FieldLikePredicate
        FieldCompareRangePredicate
        FieldCompareExpressionPredicate
        FieldFullTextSearchPredicate
        FieldCompareSetPredicate
    End Enum

    Public Interface IPredicate
        ReadOnly Property InstanceType As Integer
    End Interface

    Public Interface IPredicateExpression
        Inherits IPredicate
        Function Add(predicateToAdd As IPredicate) As IPredicateExpression
        Function AddWithAnd(predicateToAdd As IPredicate) As IPredicateExpression
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(index As Integer) As PredicateExpressionElement
    End Interface

    ''' <summary>One part of a predicate expression; every part is a predicate, joined to the others with AND.</summary>
    <Serializable()>
    Public Class PredicateExpressionElement
        Friend Sub New(contents As IPredicate)
            Me.Contents = contents
        End Sub

        Public ReadOnly Property [Type] As PredicateExpressionElementType = PredicateExpressionElementType.Predicate
        Public ReadOnly Property Contents As Object
    End Class

    <Serializable()>
    Public Class PredicateExpression
        Implements IPredicateExpression

        Private ReadOnly _elements As New List(Of PredicateExpressionElement)

        Public Function Add(predicateToAdd As IPredicate) As IPredicateExpression Implements IPredicateExpression.Add
            _elements.Add(New PredicateExpressionElement(predicateToAdd))
            Return Me
        End Function

        Public Function AddWithAnd(predicateToAdd As IPredicate) As IPredicateExpression Implements IPredicateExpression.AddWithAnd
            Return Add(predicateToAdd)
        End Function

        Public ReadOnly Property Count As Integer Implements IPredicateExpression.Count
            Get
                Return _elements.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As PredicateExpressionElement Implements IPredicateExpression.Item
            Get
                Return _elements(index)
            End Get
        End Property

        Public ReadOnly Property InstanceType As Integer Implements IPredicate.InstanceType
            Get
                Return PredicateType.PredicateExpression
            End Get
        End Property
    End Class

    ''' <summary>A predicate on one field, with the persistence info of the column it tests.</summary>
    <Serializable()>
    Public MustInherit Class FieldPredicate
        Implements IPredicate

        Public Property FieldCore As IEntityFieldCore
        Public Property PersistenceInfo As IFieldPersistenceInfo

        ''' <summary>The PredicateType member named like the predicate's class.</summary>
        Public ReadOnly Property InstanceType As Integer Implements IPredicate.InstanceType
            Get
                Return CInt([Enum].Parse(GetType(PredicateType), Me.GetType().Name))
            End Get
        End Property
    End Class

    ''' <summary>Field = value (Equal is the only operator the code uses).</summary>
    <Serializable()>
    Public Class FieldCompareValuePredicate
        Inherits FieldPredicate

        ''' <summary>SelfServicing: the field carries its persistence info.</summary>
        Public Sub New(field As IEntityField, comparisonOperatorToUse As ComparisonOperator, value As Object)
            Me.New(field, DirectCast(field, EntityField).PersistenceInfo, comparisonOperatorToUse, value)
        End Sub

        ''' <summary>Adapter: the persistence info may be Nothing; the adapter fills it in before the query.</summary>
        Public Sub New(field As IEntityField2, persistenceInfo As IFieldPersistenceInfo, comparisonOperatorToUse As ComparisonOperator, value As Object)
            Me.New(CType(field, IEntityFieldCore), persistenceInfo, comparisonOperatorToUse, value)
        End Sub

        Friend Sub New(field As IEntityFieldCore, persistenceInfo As IFieldPersistenceInfo, comparisonOperatorToUse As ComparisonOperator, value As Object)
            FieldCore = field
            Me.PersistenceInfo = persistenceInfo
            Me.Value = value
        End Sub

        Public ReadOnly Property Value As Object
    End Class

    ' No code here builds the following predicates; the generated adapter names them and their parts.
    <Serializable()>
    Public Class FieldBetweenPredicate
        Inherits FieldPredicate

        Public Property BeginIsField As Boolean
        Public Property EndIsField As Boolean
        Public Property FieldBeginCore As IEntityFieldCore
        Public Property FieldEndCore As IEntityFieldCore
        Public Property PersistenceInfoBegin As IFieldPersistenceInfo
        Public Property PersistenceInfoEnd As IFieldPersistenceInfo
    End Class

    <Serializable()>
    Public Class FieldCompareNullPredicate
        Inherits FieldPredicate
    End Class

    <Serializable()>
    Public Class FieldLikePredicate
        Inherits FieldPredicate
    End Class

    <Serializable()>
    Public Class FieldCompareRangePredicate
        Inherits FieldPredicate
    End Class

    <Serializable()>
    Public Class FieldCompareExpressionPredicate
        Inherits FieldPredicate

        Public Property ExpressionToCompareWith As IExpression
    End Class

    <Serializable()>
    Public Class FieldFullTextSearchPredicate
        Inherits FieldPredicate
    End Class

    <Serializable()>
    Public Class FieldCompareSetPredicate
        Inherits FieldPredicate

        Public Property PersistenceInfoField As IFieldPersistenceInfo
        Public Property PersistenceInfoSetField As IFieldPersistenceInfo
        Public Property SetFieldCore As IEntityFieldCore
        Public Property SetFilterAsPredicateExpression As IPredicateExpression
        Public Property SetRelations As IRelationCollection
        Public Property SetSorter As ISortExpression
        Public Property GroupByClause As IGroupByCollection
    End Class

    Public Interface IRelationCollection
        Property ObeyWeakRelations As Boolean
    End Interface

    <Serializable()>
    Public Class RelationCollection
        Implements IRelationCollection

        Public Property ObeyWeakRelations As Boolean Implements IRelationCollection.ObeyWeakRelations
    End Class

    Public Interface IRelationPredicateBucket
        ReadOnly Property PredicateExpression As IPredicateExpression
        ReadOnly Property Relations As IRelationCollection
    End Interface

    ''' <summary>A filter for an adapter fetch; its relations (none are ever added) are not joined.</summary>
    <Serializable()>
    Public Class RelationPredicateBucket
        Implements IRelationPredicateBucket

        Private ReadOnly _filter As IPredicateExpression = New Global.SD.LLBLGen.Pro.ORMSupportClasses.PredicateExpression()
        Private ReadOnly _relations As IRelationCollection = New RelationCollection()

        Public ReadOnly Property PredicateExpression As IPredicateExpression Implements IRelationPredicateBucket.PredicateExpression
            Get
                Return _filter
            End Get
        End Property

        Public ReadOnly Property Relations As IRelationCollection Implements IRelationPredicateBucket.Relations
            Get
                Return _relations
            End Get
        End Property
    End Class

    Public Interface IEntityRelation
        ''' <summary>Adds a pair of related fields: the primary key side first, the foreign key side second.</summary>
        Sub AddEntityFieldPair(Of TField As IEntityFieldCore)(primaryKeyField As TField, foreignKeyField As TField)
        Property InheritanceInfoPkSideEntity As IInheritanceInfo
        Property InheritanceInfoFkSideEntity As IInheritanceInfo
    End Interface

    ''' <summary>A relation between two entities over pairs of primary key and foreign key fields.</summary>
    <Serializable()>
    Public Class EntityRelation
        Implements IEntityRelation

        Friend ReadOnly PkFields As New List(Of IEntityFieldCore)
        Friend ReadOnly FkFields As New List(Of IEntityFieldCore)

        Public Sub New(typeOfRelation As RelationType, mappedFieldName As String, startEntityIsPkSide As Boolean)
            Me.TypeOfRelation = typeOfRelation
        End Sub

        ''' <summary>Seen from the entity the relation starts at: OneToMany when it holds the primary key.</summary>
        Public ReadOnly Property TypeOfRelation As RelationType

        Public Sub AddEntityFieldPair(Of TField As IEntityFieldCore)(primaryKeyField As TField, foreignKeyField As TField) Implements IEntityRelation.AddEntityFieldPair
            PkFields.Add(primaryKeyField)
            FkFields.Add(foreignKeyField)
        End Sub

        Public Property InheritanceInfoPkSideEntity As IInheritanceInfo Implements IEntityRelation.InheritanceInfoPkSideEntity
        Public Property InheritanceInfoFkSideEntity As IInheritanceInfo Implements IEntityRelation.InheritanceInfoFkSideEntity
    End Class

    Public Interface IPrefetchPath
    End Interface

    Public Interface IPrefetchPathElement
    End Interface

    ''' <summary>The related entities to fetch along with SelfServicing entities; no SelfServicing fetch here takes a path.</summary>
    Public Class PrefetchPathElement
        Implements IPrefetchPathElement

        Public Sub New(retrievalCollection As IEntityCollection, relation As IEntityRelation, parentEntityType As Integer, destinationEntityType As Integer, maxAmountOfItemsToReturn As Integer, sorter As ISortExpression, filter As IPredicateExpression, filterRelations As IRelationCollection, propertyName As String, typeOfRelation As RelationType)
            Me.RetrievalCollection = retrievalCollection
            Me.Relation = relation
            Me.PropertyName = propertyName
        End Sub

        Public ReadOnly Property RetrievalCollection As IEntityCollection
        Public ReadOnly Property Relation As IEntityRelation
        Public ReadOnly Property PropertyName As String
    End Class

    Public Interface IPrefetchPathElement2
        ''' <summary>Its factory makes the related entities.</summary>
        ReadOnly Property RetrievalCollection As IEntityCollection2
        ReadOnly Property Relation As IEntityRelation
        ''' <summary>The member of the fetched entity the related entities are set on.</summary>
        ReadOnly Property PropertyName As String
    End Interface

    Public Class PrefetchPathElement2
        Implements IPrefetchPathElement2

        ''' <summary>Sort, filter, relations and typed list (always Nothing) are not used.</summary>
        Public Sub New(retrievalCollection As IEntityCollection2, relation As IEntityRelation, parentEntityType As Integer, destinationEntityType As Integer, maxAmountOfItemsToReturn As Integer, sorter As ISortExpression, filter As IPredicateExpression, filterRelations As IRelationCollection, typedListFactory As Object, propertyName As String, typeOfRelation As RelationType)
            Me.RetrievalCollection = retrievalCollection
            Me.Relation = relation
            Me.PropertyName = propertyName
        End Sub

        Public ReadOnly Property RetrievalCollection As IEntityCollection2 Implements IPrefetchPathElement2.RetrievalCollection
        Public ReadOnly Property Relation As IEntityRelation Implements IPrefetchPathElement2.Relation
        Public ReadOnly Property PropertyName As String Implements IPrefetchPathElement2.PropertyName
    End Class

    Public Interface IPrefetchPath2
        Inherits IEnumerable(Of IPrefetchPathElement2)
    End Interface

    ''' <summary>The related entities to fetch along with the entities of one type.</summary>
    Public Class PrefetchPath2
        Implements IPrefetchPath2

        Private ReadOnly _elements As New List(Of IPrefetchPathElement2)

        ''' <summary>Each element names the relation it follows, so the root entity type adds nothing.</summary>
        Public Sub New(rootEntityType As Integer)
        End Sub

        Public Function Add(elementToAdd As IPrefetchPathElement2) As IPrefetchPathElement2
            _elements.Add(elementToAdd)
            Return elementToAdd
        End Function

        Public Function GetEnumerator() As IEnumerator(Of IPrefetchPathElement2) Implements IEnumerable(Of IPrefetchPathElement2).GetEnumerator
            Return _elements.GetEnumerator()
        End Function

        Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _elements.GetEnumerator()
        End Function
    End Class
End Namespace
