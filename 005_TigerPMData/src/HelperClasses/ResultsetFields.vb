' Defines a serializable list of result columns built from Project and Projecttask fields. The
' caller sizes the list with the constructor and then fills the slots through DefineField. Every
' DefineField overload ends in the base DefineField with a newly created field. GetObjectData and
' the protected constructor write and read the same two entries, the field count and the fields,
' so an instance survives serialization.
Imports System.Runtime.Serialization
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System
Imports System.Collections.Generic
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses

Namespace HelperClasses
	''' <summary>Class which produces the resultset fields for a resultset. </summary>
	<Serializable()> _
	Public Class ResultsetFields 
		Inherits EntityFields
		Implements ISerializable
        Public Sub New(ByVal amountFields As Integer)
            MyBase.New(amountFields, InheritanceInfoProviderSingleton.GetInstance(), CType(Nothing, Dictionary(Of String, Integer)))
        End Sub

        ''' <summary>
        ''' The serializer calls this constructor because the class implements ISerializable, and
        ''' the keys read here must match those written in GetObjectData. The base list is sized
        ''' from the saved count first, and then each saved field goes back to its own index.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info.GetInt32("_amountFields"), InheritanceInfoProviderSingleton.GetInstance(), CType(Nothing, Dictionary(Of String, Integer)))
            Dim fieldsArrayList As ArrayList = DirectCast(info.GetValue("_fields", GetType(ArrayList)), ArrayList)
            For i As Integer = 0 To fieldsArrayList.Count - 1
                Me.Item(i) = DirectCast(fieldsArrayList(i), IEntityField)
            Next
        End Sub

        Public Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
            info.AddValue("_amountFields", MyBase.Count)
            ' The fields are copied into the ArrayList in index order, so the constructor above
            ' can restore slot i from element i.
            Dim fieldsArrayList As New ArrayList(MyBase.Count)
            For i As Integer = 0 To MyBase.Count - 1
                fieldsArrayList.Add(MyBase.Item(i))
            Next
            info.AddValue("_fields", fieldsArrayList, GetType(ArrayList))
        End Sub
        ''' <summary>
        ''' The shorter overloads set entityAlias to String.Empty and the aggregate to None. For
        ''' example, DefineField(ProjectFieldIndex.Projectname, 0, "Name") becomes DefineField(...,
        ''' 0, "Name", String.Empty, AggregateFunction.None), which places a new Projectname field
        ''' in slot 0.
        ''' </summary>
        Public Sub DefineField(ByVal fieldToDefine As ProjectFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String)
            Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, String.Empty, AggregateFunction.None)
        End Sub
	
        Public Sub DefineField(ByVal fieldToDefine As ProjectFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String)
            Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, entityAlias, AggregateFunction.None)
        End Sub
	
        Public Sub DefineField(ByVal fieldToDefine As ProjectFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String, ByVal aggregateFunctionToApply As AggregateFunction)
            MyBase.DefineField(EntityFieldFactory.Create(fieldToDefine), indexInResultset, fieldAlias, entityAlias, aggregateFunctionToApply)
        End Sub
	
        Public Sub DefineField(ByVal fieldToDefine As ProjecttaskFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String)
            Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, String.Empty, AggregateFunction.None)
        End Sub
	
        Public Sub DefineField(ByVal fieldToDefine As ProjecttaskFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String)
            Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, entityAlias, AggregateFunction.None)
        End Sub
	
        ''' <summary>
        ''' The routing matches the Project overloads. indexInResultset picks one of the
        ''' amountFields slots set in the constructor.
        ''' </summary>
        Public Sub DefineField(ByVal fieldToDefine As ProjecttaskFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String, ByVal aggregateFunctionToApply As AggregateFunction)
            MyBase.DefineField(EntityFieldFactory.Create(fieldToDefine), indexInResultset, fieldAlias, entityAlias, aggregateFunctionToApply)
        End Sub
	
	End Class
End Namespace
