Option Strict Off
Option Explicit On
Imports System.ComponentModel

Namespace HelperClasses
	''' <summary>
	''' Default implementation code for ITypeDefaultValue
	''' </summary>
	<Serializable()>  _
	Public Class TypeDefaultValue
		Implements SD.LLBLGen.Pro.ORMSupportClasses.ITypeDefaultValue
		

		''' <summary>CTor</summary>
		Public Sub New()
		End Sub

		''' <summary>
		''' Implementation for the ITypeDefaultValue interface. It will be called by comparer functions for checking whether or not
		''' the given type was changed from it's default value. 
		''' </summary>
		''' <param name="defaultValueType"></param>
		''' <returns>The value which represents the type default value for the type specified.</returns>
		''' <remarks>Can handle (via GetDefaultValue()) the following types: Boolean, Int16, Int32, Int64, Single, Double, Byte, Decimal, DateTime, Guid, byte[], and strings.</remarks>
		Public Function DefaultValue(ByVal defaultValueType As Type) As Object Implements SD.LLBLGen.Pro.ORMSupportClasses.ITypeDefaultValue.DefaultValue
			' Delegates to the shared helper, so code without an instance gets the same defaults.
			Return GetDefaultValue(defaultValueType)
		End Function

		''' <summary>Helper for <see cref="DefaultValue"/></summary>
		Public Shared Function GetDefaultValue(ByVal defaultValueType As Type) As Object
			Dim toReturn As Object = Nothing
			' A Nothing type gives TypeCode.Empty. That case, Char, SByte, the unsigned integers
			' and Nullable(Of T) all fall through and return Nothing.
			Select Case Type.GetTypeCode(defaultValueType)
				Case TypeCode.Boolean
					toReturn = False
				Case TypeCode.Byte
					toReturn = CType(0, Byte)
				Case TypeCode.DateTime
					toReturn = DateTime.MinValue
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
					' Guid and Byte() both report TypeCode.Object, so they are matched by full
					' type name.
					Select Case defaultValueType.UnderlyingSystemType.FullName
						Case "System.Byte[]"
							' Returns a new empty array on each call, not Nothing.
							toReturn = New Byte() {}
						Case "System.Guid"
							toReturn = Guid.Empty
					End Select
				Case TypeCode.String
					toReturn = String.Empty
				Case TypeCode.Single
					toReturn = CType(0, Single)
			End Select
			Return toReturn
		End Function
	End Class
End Namespace
