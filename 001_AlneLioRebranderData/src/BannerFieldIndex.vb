Imports System
Imports SD.LLBLGen.Pro.ORMSupportClasses

''' <summary>Enumeration for the fields in the entity 'Banner'</summary>
Public Enum BannerFieldIndex
	''' <summary>Bannerid. </summary>
	Bannerid
	''' <summary>Bannerimage. </summary>
	Bannerimage
	''' <summary>Software. </summary>
	Software
	''' <summary>Bannerurl. </summary>
	Bannerurl
	''' <summary>Number of fields.</summary>
	AmountOfFields ' Marker
End Enum
