Imports System
Imports SD.LLBLGen.Pro.ORMSupportClasses

''' <summary>Enumeration for the fields in the entity 'Appinfo'</summary>
Public Enum AppinfoFieldIndex
	''' <summary>Apppropertyname. </summary>
	Apppropertyname
	''' <summary>Propertyvalue. </summary>
	Propertyvalue
	''' <summary>Number of fields.</summary>
	AmountOfFields ' Marker
End Enum
