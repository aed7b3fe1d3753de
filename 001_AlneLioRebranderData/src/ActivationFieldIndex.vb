Imports System
Imports SD.LLBLGen.Pro.ORMSupportClasses

''' <summary>Enumeration for the fields in the entity 'Activation'</summary>
Public Enum ActivationFieldIndex
	''' <summary>Modulename. </summary>
	Modulename
	''' <summary>Activationd. </summary>
	Activationd
	''' <summary>Activationm. </summary>
	Activationm
	''' <summary>Activationt. </summary>
	Activationt
	''' <summary>Activationtp. </summary>
	Activationtp
	''' <summary>Activatione. </summary>
	Activatione
	''' <summary>Number of fields.</summary>
	AmountOfFields ' Marker
End Enum
