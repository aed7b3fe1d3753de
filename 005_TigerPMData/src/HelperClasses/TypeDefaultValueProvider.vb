Option Strict Off
Option Explicit On

Namespace HelperClasses
''' <summary>Helper class which is able to retrieve default values for value types, based on their type.</summary>
<Serializable()> _
Public Class TypeDefaultValue
	Implements SD.LLBLGen.Pro.ORMSupportClasses.ITypeDefaultValue

	''' <summary>CTor</summary>
	Public Sub New()
	End Sub

	''' <summary>Gets the default value for the type specified</summary>
	''' <param name="defaultValueType">Type of which the default value is required.</param>
	''' <returns>the default value for the type requested.</returns>
	Public Function DefaultValue(ByVal defaultValueType As System.Type) As Object Implements SD.LLBLGen.Pro.ORMSupportClasses.ITypeDefaultValue.DefaultValue
		' Delegates to the shared method so callers without an instance get the same values.
		Return GetDefaultValue(defaultValueType)
	End Function

	''' <summary>Gets the default value for the type specified</summary>
	''' <param name="defaultValueType">Type of which the default value is required.</param>
	''' <returns>the default value for the type requested.</returns>
	Public Shared Function GetDefaultValue(ByVal defaultValueType As System.Type) As Object
		' Type codes not handled below, such as Char or the unsigned integers, return Nothing.
		Dim toReturn As Object = Nothing

		' A Nothing type gives TypeCode.Empty, so the result is Nothing.
		Select Case System.Type.GetTypeCode(defaultValueType)
			Case TypeCode.Boolean
				toReturn = False
			Case TypeCode.Byte
				toReturn = CType(0, Byte)
			Case TypeCode.DateTime
				toReturn = System.DateTime.MinValue
			Case TypeCode.Decimal
				toReturn = 0.0D
			Case TypeCode.Double
				toReturn = CType(0, Double)
			Case TypeCode.Int16
				toReturn = CType(0, Int16)
			Case TypeCode.Int32
				toReturn = 0
			Case TypeCode.Int64
				toReturn = CType(0, Int64)
			Case TypeCode.Object
				' Guid and byte arrays both report TypeCode.Object, so the full type name tells
				' them apart. Other object types return Nothing.
				Select Case defaultValueType.UnderlyingSystemType.FullName
					Case "System.Byte[]"
						' A new empty array is created on each call, so callers never share one
						' instance.
						toReturn = New Byte() {}
					Case "System.Guid"
						toReturn = System.Guid.Empty
				End Select
			Case TypeCode.String
				toReturn = System.String.Empty
			Case TypeCode.Single
				toReturn = CType(0, Single)
		End Select

		Return toReturn
	End Function
End Class
End Namespace
