Imports System
Imports SD.LLBLGen.Pro.ORMSupportClasses

''' <summary>Enumeration for the fields in the typed list 'SoftwareTypedList'</summary>
Public Enum SoftwareTypedListFieldIndex
	''' <summary>Softwareid. </summary>
	Softwareid
	''' <summary>Softwarename. </summary>
	Softwarename
	''' <summary>Softwareskin. </summary>
	Softwareskin
	''' <summary>Mainwebsite. </summary>
	Mainwebsite
	''' <summary>Companyname. </summary>
	Companyname
	''' <summary>Companycontact. </summary>
	Companycontact
	''' <summary>Helpurl. </summary>
	Helpurl
	''' <summary>Updateurl. </summary>
	Updateurl
	''' <summary>Comments. </summary>
	Comments
	''' <summary>Number of fields.</summary>
	AmountOfFields ' Marker
End Enum
