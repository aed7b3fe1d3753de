Imports System
Imports System.ComponentModel
Imports SD.LLBLGen.Pro.ORMSupportClasses

''' <summary>Enumeration for the fields in the entity 'Software'</summary>
Public Enum SoftwareFieldIndex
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
	''' <summary>Desktopshortcut. </summary>
	Desktopshortcut
	''' <summary>Quicklaunchshortcut. </summary>
	Quicklaunchshortcut
	''' <summary>Comments. </summary>
	Comments
	''' <summary>Iconimage. </summary>
	Iconimage
	''' <summary>Logoimage. </summary>
	Logoimage
	''' <summary>Splashimage. </summary>
	Splashimage
	''' <summary>Showtrial. </summary>
	Showtrial
	''' <summary>Optinhtml. </summary>
	Optinhtml
	''' <summary>Activation. </summary>
	Activation
	''' <summary>Description. </summary>
	Description
	''' <summary>Setuppassword. </summary>
	Setuppassword
	''' <summary>Softwaredescription. </summary>
	Softwaredescription
	''' <summary>Projectname. </summary>
	Projectname
	''' <summary>Number of fields.</summary>
	AmountOfFields ' Marker
End Enum
