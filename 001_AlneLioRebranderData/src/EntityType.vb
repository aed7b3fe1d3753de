Imports System
Imports SD.LLBLGen.Pro.ORMSupportClasses

''' <summary>Enumeration of the Entities defined in this project. Purpose is to ease access to meta-data about the entity using a framework provided object.</summary>
Public Enum EntityType
	''' <summary>Member for Activation</summary>
	ActivationEntity
	''' <summary>Member for Appinfo</summary>
	AppinfoEntity
	''' <summary>Member for Banner</summary>
	BannerEntity
	''' <summary>Member for Software</summary>
	SoftwareEntity
End Enum
