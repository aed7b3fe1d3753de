' Builds, once per process, the table of field metadata that the field factories and helper
' classes of this data layer read. FieldInfoProviderSingleton creates a FieldInfoProviderCore in
' its shared constructor. That constructor sizes the store for four entities, registers each
' entity's fields in turn, and then builds the per-entity field structures using the inheritance
' provider. The positions given here are the ones EntityFieldFactory looks up when it casts a
' field-index enum to Integer, and the entity names are the strings it passes.
Option Strict Off
Option Explicit On
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace HelperClasses
	Friend NotInheritable Class FieldInfoProviderSingleton
		''' <summary>
		''' Set only by the shared constructor, so every caller of GetInstance gets the same
		''' provider.
		''' </summary>
		Private Shared ReadOnly _providerInstance As IFieldInfoProvider

		Private Sub New()
		End Sub
		''' <summary>
		''' The runtime runs a shared constructor once, before first use, so the provider is built
		''' only once even when several threads ask for it at the same time.
		''' </summary>
		Shared Sub New()
			_providerInstance = New FieldInfoProviderCore()
		End Sub
		Public Shared Function [GetInstance]() As IFieldInfoProvider
			Return _providerInstance
		End Function
	End Class

	Friend Class FieldInfoProviderCore
		Inherits FieldInfoProviderBase

		''' <summary>CTor</summary>
		Friend Sub New()
			Init()
		End Sub
		''' <summary>Inits all field infos for each type within this provider.</summary>
		Private Sub Init()
			' The 4 matches the four Init...Infos calls that follow.
			Me.InitClass(4)
			Me.InitActivationEntityInfos()
			Me.InitAppinfoEntityInfos()
			Me.InitBannerEntityInfos()
			Me.InitSoftwareEntityInfos()
			' Runs last so that the structures it builds include every field added above; calling
			' GetInstance here also forces the inheritance provider singleton to be created.
			Me.ConstructElementFieldStructures(InheritanceInfoProviderSingleton.GetInstance())
		End Sub
		
		''' <summary>Inits ActivationEntity's FieldInfo objects</summary>
		Private Sub InitActivationEntityInfos()
			' Each call passes the entity name, the field name, the .NET type, four flags, the
			' field's index and its length, then two zeros. For example, Modulename is a String at
			' index 0 with length 100 and only its first flag set, and the first field of every
			' other entity follows the same pattern.
			Me.AddElementFieldInfo("ActivationEntity", "Modulename", GetType(System.String), True, False, False, False,  0, 100, 0, 0)
			Me.AddElementFieldInfo("ActivationEntity", "Activationd", GetType(System.DateTime), False, False, False, True,  1, 8, 0, 0)
			' 2147483647 is Int32.MaxValue, used as the length of every Byte() field and of long
			' text fields such as Propertyvalue and Optinhtml.
			Me.AddElementFieldInfo("ActivationEntity", "Activationm", GetType(System.Byte()), False, False, False, True,  2, 2147483647, 0, 0)
			Me.AddElementFieldInfo("ActivationEntity", "Activationt", GetType(System.Byte()), False, False, False, True,  3, 2147483647, 0, 0)
			Me.AddElementFieldInfo("ActivationEntity", "Activationtp", GetType(System.Byte()), False, False, False, True,  4, 2147483647, 0, 0)
			Me.AddElementFieldInfo("ActivationEntity", "Activatione", GetType(System.Byte()), False, False, False, True,  5, 2147483647, 0, 0)
		End Sub
		
		''' <summary>Inits AppinfoEntity's FieldInfo objects</summary>
		Private Sub InitAppinfoEntityInfos()
			' The Appinfo entries follow the same layout as the Activation ones: a keyed String at
			' index 0 with length 100, then a field with its fourth flag set.
			Me.AddElementFieldInfo("AppinfoEntity", "Apppropertyname", GetType(System.String), True, False, False, False,  0, 100, 0, 0)
			Me.AddElementFieldInfo("AppinfoEntity", "Propertyvalue", GetType(System.String), False, False, False, True,  1, 2147483647, 0, 0)
		End Sub
		
		''' <summary>Inits BannerEntity's FieldInfo objects</summary>
		Private Sub InitBannerEntityInfos()
			Me.AddElementFieldInfo("BannerEntity", "Bannerid", GetType(System.String), True, False, False, False,  0, 38, 0, 0)
			Me.AddElementFieldInfo("BannerEntity", "Bannerimage", GetType(System.Byte()), False, False, False, True,  1, 2147483647, 0, 0)
			' Software at index 2 is the only field in this provider with its second flag set.
			Me.AddElementFieldInfo("BannerEntity", "Software", GetType(System.String), False, True, False, True,  2, 38, 0, 0)
			Me.AddElementFieldInfo("BannerEntity", "Bannerurl", GetType(System.String), False, False, False, True,  3, 2147483647, 0, 0)
		End Sub
		
		''' <summary>Inits SoftwareEntity's FieldInfo objects</summary>
		Private Sub InitSoftwareEntityInfos()
			' Indexes run from 0 to 20 with no gaps; each one must equal the matching
			' SoftwareFieldIndex value, or Create would look up a different position.
			Me.AddElementFieldInfo("SoftwareEntity", "Softwareid", GetType(System.String), True, False, False, False,  0, 38, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Softwarename", GetType(System.String), False, False, False, True,  1, 200, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Softwareskin", GetType(System.String), False, False, False, True,  2, 100, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Mainwebsite", GetType(System.String), False, False, False, True,  3, 200, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Companyname", GetType(System.String), False, False, False, True,  4, 150, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Companycontact", GetType(System.String), False, False, False, True,  5, 150, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Helpurl", GetType(System.String), False, False, False, True,  6, 200, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Updateurl", GetType(System.String), False, False, False, True,  7, 200, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Desktopshortcut", GetType(System.String), False, False, False, True,  8, 20, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Quicklaunchshortcut", GetType(System.String), False, False, False, True,  9, 20, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Comments", GetType(System.String), False, False, False, True,  10, 200, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Iconimage", GetType(System.Byte()), False, False, False, True,  11, 2147483647, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Logoimage", GetType(System.Byte()), False, False, False, True,  12, 2147483647, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Splashimage", GetType(System.Byte()), False, False, False, True,  13, 2147483647, 0, 0)
			' Showtrial is stored as a String of length 20 rather than as a Boolean.
			Me.AddElementFieldInfo("SoftwareEntity", "Showtrial", GetType(System.String), False, False, False, True,  14, 20, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Optinhtml", GetType(System.String), False, False, False, True,  15, 2147483647, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Activation", GetType(System.String), False, False, False, True,  16, 200, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Description", GetType(System.String), False, False, False, True,  17, 2147483647, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Setuppassword", GetType(System.String), False, False, False, True,  18, 100, 0, 0)
			Me.AddElementFieldInfo("SoftwareEntity", "Softwaredescription", GetType(System.String), False, False, False, True,  19, 200, 0, 0)
			' Projectname closes the Software entity at index 20, so any new field must be added
			' after it with index 21.
			Me.AddElementFieldInfo("SoftwareEntity", "Projectname", GetType(System.String), False, False, False, True,  20, 100, 0, 0)
		End Sub


	End Class
End Namespace
