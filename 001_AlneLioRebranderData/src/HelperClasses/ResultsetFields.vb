Option Strict Off
Option Explicit On
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System.Runtime.Serialization


Namespace HelperClasses
	''' <summary>Manages the collection of fields (field definitions) which are mapped onto the fields in a resultset</summary>
	<Serializable()>  _
	Public Class ResultsetFields
		Inherits EntityFields2
		Implements ISerializable
		
		''' <summary>CTor</summary>
		''' <param name="amountFields">The amount fields.</param>
		Public Sub New(ByVal amountFields As Integer)
			' amountFields fixes the number of slots, and each DefineField fills the slot named by
			' indexInResultset. The CType gives the Nothing a type so the base constructor
			' overload is chosen explicitly.
			MyBase.New(amountFields, InheritanceInfoProviderSingleton.GetInstance(), CType(Nothing, Dictionary(Of String, Integer)))
		End Sub
		
		''' <summary>Will be used during deserialization</summary>
		''' <param name="info">The serialization info object holding the to-deserialize datamembers.</param>
		''' <param name="context">Serialization context.</param>
		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			' Reads back the keys written by GetObjectData. "_amountFields" and "_fields" must
			' stay spelled the same in both methods. The slot count is rebuilt first, then the
			' fields are copied in by position.
			MyBase.New(info.GetInt32("_amountFields"), InheritanceInfoProviderSingleton.GetInstance(), CType(Nothing, Dictionary(Of String, Integer)))
			Dim fields As ArrayList = CType(info.GetValue("_fields", GetType(ArrayList)), ArrayList)
			Dim [loop] As Integer
			' Runs zero times for an empty set. Each entry must be an IEntityField2, or the CType
			' throws InvalidCastException.
			For [loop] = 0 To fields.Count - 1 Step 1
				Me([loop]) = CType(fields([loop]), IEntityField2)
			Next
		End Sub


		''' <summary>Will be used during serialization</summary>
		''' <param name="info">The serialization info object to add the to-serialize datamembers too.</param>
		''' <param name="context">Serialization context.</param>
		Public Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
			' Stores the live Count, so the amount read back always equals the number of entries
			' in "_fields".
			info.AddValue("_amountFields", Me.Count)
			' Capacity is set to Count so the list never regrows. Entries keep slot order, which
			' the deserializing constructor relies on.
			Dim fields As ArrayList = New ArrayList(Me.Count)
			Dim [loop] As Integer
			For [loop] = 0 To Me.Count - 1 Step 1
				fields.Add(Me([loop]))
			Next
			' The fields are serialized with the list, so every field held must itself be
			' serializable.
			info.AddValue("_fields", fields, GetType(ArrayList))
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As ActivationFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String)
			' The shorter overloads forward with no entity alias (String.Empty) and
			' AggregateFunction.None.
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, String.Empty, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As ActivationFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String)
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, entityAlias, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		''' <param name="aggregateFunctionToApply">Enum value which specifies the aggregate function to apply to this field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As ActivationFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String, ByVal aggregateFunctionToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction)
			' The enum type picks which entity name the integer is looked up under. A value cast
			' from another entity's enum would resolve to the field at that position in this
			' entity.
			MyBase.DefineField(AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(fieldToDefine), indexInResultset, fieldAlias, entityAlias, aggregateFunctionToApply)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As AppinfoFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String)
			' Same defaults as the ActivationFieldIndex overloads: empty entity alias, no
			' aggregate.
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, String.Empty, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As AppinfoFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String)
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, entityAlias, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		''' <param name="aggregateFunctionToApply">Enum value which specifies the aggregate function to apply to this field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As AppinfoFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String, ByVal aggregateFunctionToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction)
			' Each call creates a new field for the slot, separate from any instance read through
			' AppinfoFields.
			MyBase.DefineField(AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(fieldToDefine), indexInResultset, fieldAlias, entityAlias, aggregateFunctionToApply)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As BannerFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String)
			' Same defaults as the ActivationFieldIndex overloads: empty entity alias, no
			' aggregate.
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, String.Empty, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As BannerFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String)
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, entityAlias, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		''' <param name="aggregateFunctionToApply">Enum value which specifies the aggregate function to apply to this field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As BannerFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String, ByVal aggregateFunctionToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction)
			' Each call creates a new field for the slot, separate from any instance read through
			' BannerFields.
			MyBase.DefineField(AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(fieldToDefine), indexInResultset, fieldAlias, entityAlias, aggregateFunctionToApply)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As SoftwareFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String)
			' Same defaults as the ActivationFieldIndex overloads: empty entity alias, no
			' aggregate.
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, String.Empty, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As SoftwareFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String)
			Me.DefineField(fieldToDefine, indexInResultset, fieldAlias, entityAlias, AggregateFunction.None)
		End Sub

		''' <summary>Defines the field as represented by the enum value passed in.</summary>
		''' <param name="fieldToDefine">The fieldindex value identifying which field has to be defined</param>
		''' <param name="indexInResultset">Index of field in resultset.</param>
		''' <param name="fieldAlias">Alias of the field.</param>
		''' <param name="entityAlias">Entity Alias for this field</param>
		''' <param name="aggregateFunctionToApply">Enum value which specifies the aggregate function to apply to this field.</param>
		Public Overloads Sub DefineField(ByVal fieldToDefine As SoftwareFieldIndex, ByVal indexInResultset As Integer, ByVal fieldAlias As String, ByVal entityAlias As String, ByVal aggregateFunctionToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction)
			' Each call creates a new field for the slot, separate from any instance read through
			' SoftwareFields.
			MyBase.DefineField(AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(fieldToDefine), indexInResultset, fieldAlias, entityAlias, aggregateFunctionToApply)
		End Sub

	End Class
End Namespace
