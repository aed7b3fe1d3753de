Imports FirebirdSql.Data.FirebirdClient
Imports SD.LLBLGen.Pro.ORMSupportClasses


Namespace DatabaseSpecific

	'''<summary>Singleton implementation of the PersistenceInfoProvider. This class is the facade which should be used by code which is non-adapter specific. 
	''' This class is thread safe.</summary>
	Friend NotInheritable Class PersistenceInfoProviderSingleton
		''' <summary>
		''' Built once by the shared constructor and never replaced, so every caller gets the same
		''' mapping set.
		''' </summary>
		Private Shared ReadOnly _providerInstance As IPersistenceInfoProvider
		
		Private Sub New()
		End Sub

		''' <summary>
		''' The runtime runs a shared constructor once, before the first access to the class, and
		''' other threads wait for it to finish. That is what makes GetInstance thread safe without
		''' a lock.
		''' </summary>
		Shared Sub New()
			_providerInstance = New PersistenceInfoProviderCore()
		End Sub

		Public Shared Function GetInstance() As IPersistenceInfoProvider
			Return PersistenceInfoProviderSingleton._providerInstance
		End Function
	End Class

	'''<summary>Core implementation of the PersistenceInfoProvider. This class isn't thread safe.</summary>
	Friend Class PersistenceInfoProviderCore
		Inherits PersistenceInfoProviderBase		 

		#Region "Class Property Declarations"
		
		Friend Sub New()
			MyBase.New()
			Init()
		End Sub
		
		Private Sub Init()
			' The 4 is the number of entities. Keep it equal to the number of Init...Mappings
			' calls below and to the members of EntityType when adding or removing a table.
			Me.InitClass(4)
			InitActivationEntityMappings()
			InitAppinfoEntityMappings()
			InitBannerEntityMappings()
			InitSoftwareEntityMappings()
		End Sub

#End Region
		
		
		#Region "ActivationEntity Property Declarations"
			
		Private Sub InitActivationEntityMappings()
			' The last argument is the field count and must match
			' ActivationFieldIndex.AmountOfFields (6). In each field mapping, the flag after the
			' column name marks the column as nullable. The last argument is the field index,
			' which must equal the matching ActivationFieldIndex value.
			Me.AddElementMapping("ActivationEntity", "PDFBRANDER", "Default", "ACTIVATION", 6)
			' Elements for: Activation - Modulename
			Me.AddElementFieldMapping("ActivationEntity", "Modulename", "MODULENAME", False, FbDbType.VarChar, 100, 0, 0, False, "", Nothing, GetType(System.String), 0)
			' Elements for: Activation - Activationd
			Me.AddElementFieldMapping("ActivationEntity", "Activationd", "ACTIVATIOND", True, FbDbType.TimeStamp, 8, 0, 0, False, "", Nothing, GetType(System.DateTime), 1)
			' Elements for: Activation - Activationm
			Me.AddElementFieldMapping("ActivationEntity", "Activationm", "ACTIVATIONM", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 2)
			' Elements for: Activation - Activationt
			Me.AddElementFieldMapping("ActivationEntity", "Activationt", "ACTIVATIONT", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 3)
			' Elements for: Activation - Activationtp
			Me.AddElementFieldMapping("ActivationEntity", "Activationtp", "ACTIVATIONTP", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 4)
			' Elements for: Activation - Activatione
			Me.AddElementFieldMapping("ActivationEntity", "Activatione", "ACTIVATIONE", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 5)
		End Sub
		
#End Region
		
		#Region "AppinfoEntity Property Declarations"
			
		Private Sub InitAppinfoEntityMappings()
			' There are 2 fields, matching AppinfoFieldIndex.AmountOfFields. Apppropertyname is
			' the only column mapped as not nullable.
			Me.AddElementMapping("AppinfoEntity", "PDFBRANDER", "Default", "APPINFO", 2)
			' Elements for: Appinfo - Apppropertyname
			Me.AddElementFieldMapping("AppinfoEntity", "Apppropertyname", "APPPROPERTYNAME", False, FbDbType.VarChar, 100, 0, 0, False, "", Nothing, GetType(System.String), 0)
			' Elements for: Appinfo - Propertyvalue
			Me.AddElementFieldMapping("AppinfoEntity", "Propertyvalue", "PROPERTYVALUE", True, FbDbType.Text, 2147483647, 0, 0, False, "", Nothing, GetType(System.String), 1)
		End Sub
		
#End Region
		
		#Region "BannerEntity Property Declarations"
			
		Private Sub InitBannerEntityMappings()
			' There are 4 fields, matching BannerFieldIndex.AmountOfFields. Software is Char 38
			' like SOFTWARE.SOFTWAREID, so it can hold any Softwareid value. As a CHAR column,
			' shorter values are padded with blanks.
			Me.AddElementMapping("BannerEntity", "PDFBRANDER", "Default", "BANNER", 4)
			' Elements for: Banner - Bannerid
			Me.AddElementFieldMapping("BannerEntity", "Bannerid", "BANNERID", False, FbDbType.Char, 38, 0, 0, False, "", Nothing, GetType(System.String), 0)
			' Elements for: Banner - Bannerimage
			Me.AddElementFieldMapping("BannerEntity", "Bannerimage", "BANNERIMAGE", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 1)
			' Elements for: Banner - Software
			Me.AddElementFieldMapping("BannerEntity", "Software", "SOFTWARE", True, FbDbType.Char, 38, 0, 0, False, "", Nothing, GetType(System.String), 2)
			' Elements for: Banner - Bannerurl
			Me.AddElementFieldMapping("BannerEntity", "Bannerurl", "BANNERURL", True, FbDbType.Text, 2147483647, 0, 0, False, "", Nothing, GetType(System.String), 3)
		End Sub
		
#End Region
		
		#Region "SoftwareEntity Property Declarations"
			
		Private Sub InitSoftwareEntityMappings()
			' There are 21 fields, matching SoftwareFieldIndex.AmountOfFields.
			' SoftwareTypedListFieldIndex lists only nine of them. The two enums agree for
			' Softwareid through Updateurl (0 to 7), but Comments is 8 there and 10 here.
			Me.AddElementMapping("SoftwareEntity", "PDFBRANDER", "Default", "SOFTWARE", 21)
			' Elements for: Software - Softwareid
			Me.AddElementFieldMapping("SoftwareEntity", "Softwareid", "SOFTWAREID", False, FbDbType.Char, 38, 0, 0, False, "", Nothing, GetType(System.String), 0)
			' Elements for: Software - Softwarename
			Me.AddElementFieldMapping("SoftwareEntity", "Softwarename", "SOFTWARENAME", True, FbDbType.VarChar, 200, 0, 0, False, "", Nothing, GetType(System.String), 1)
			' Elements for: Software - Softwareskin
			Me.AddElementFieldMapping("SoftwareEntity", "Softwareskin", "SOFTWARESKIN", True, FbDbType.VarChar, 100, 0, 0, False, "", Nothing, GetType(System.String), 2)
			' Elements for: Software - Mainwebsite
			Me.AddElementFieldMapping("SoftwareEntity", "Mainwebsite", "MAINWEBSITE", True, FbDbType.VarChar, 200, 0, 0, False, "", Nothing, GetType(System.String), 3)
			' Elements for: Software - Companyname
			Me.AddElementFieldMapping("SoftwareEntity", "Companyname", "COMPANYNAME", True, FbDbType.VarChar, 150, 0, 0, False, "", Nothing, GetType(System.String), 4)
			' Elements for: Software - Companycontact
			Me.AddElementFieldMapping("SoftwareEntity", "Companycontact", "COMPANYCONTACT", True, FbDbType.VarChar, 150, 0, 0, False, "", Nothing, GetType(System.String), 5)
			' Elements for: Software - Helpurl
			Me.AddElementFieldMapping("SoftwareEntity", "Helpurl", "HELPURL", True, FbDbType.VarChar, 200, 0, 0, False, "", Nothing, GetType(System.String), 6)
			' Elements for: Software - Updateurl
			Me.AddElementFieldMapping("SoftwareEntity", "Updateurl", "UPDATEURL", True, FbDbType.VarChar, 200, 0, 0, False, "", Nothing, GetType(System.String), 7)
			' Elements for: Software - Desktopshortcut
			Me.AddElementFieldMapping("SoftwareEntity", "Desktopshortcut", "DESKTOPSHORTCUT", True, FbDbType.VarChar, 20, 0, 0, False, "", Nothing, GetType(System.String), 8)
			' Elements for: Software - Quicklaunchshortcut
			Me.AddElementFieldMapping("SoftwareEntity", "Quicklaunchshortcut", "QUICKLAUNCHSHORTCUT", True, FbDbType.VarChar, 20, 0, 0, False, "", Nothing, GetType(System.String), 9)
			' Elements for: Software - Comments
			Me.AddElementFieldMapping("SoftwareEntity", "Comments", "COMMENTS", True, FbDbType.VarChar, 200, 0, 0, False, "", Nothing, GetType(System.String), 10)
			' Elements for: Software - Iconimage
			Me.AddElementFieldMapping("SoftwareEntity", "Iconimage", "ICONIMAGE", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 11)
			' Elements for: Software - Logoimage
			Me.AddElementFieldMapping("SoftwareEntity", "Logoimage", "LOGOIMAGE", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 12)
			' Elements for: Software - Splashimage
			Me.AddElementFieldMapping("SoftwareEntity", "Splashimage", "SPLASHIMAGE", True, FbDbType.Binary, 2147483647, 0, 0, False, "", Nothing, GetType(System.Byte()), 13)
			' Elements for: Software - Showtrial
			Me.AddElementFieldMapping("SoftwareEntity", "Showtrial", "SHOWTRIAL", True, FbDbType.VarChar, 20, 0, 0, False, "", Nothing, GetType(System.String), 14)
			' Elements for: Software - Optinhtml
			Me.AddElementFieldMapping("SoftwareEntity", "Optinhtml", "OPTINHTML", True, FbDbType.Text, 2147483647, 0, 0, False, "", Nothing, GetType(System.String), 15)
			' Elements for: Software - Activation
			Me.AddElementFieldMapping("SoftwareEntity", "Activation", "ACTIVATION", True, FbDbType.VarChar, 200, 0, 0, False, "", Nothing, GetType(System.String), 16)
			' Elements for: Software - Description
			Me.AddElementFieldMapping("SoftwareEntity", "Description", "DESCRIPTION", True, FbDbType.Text, 2147483647, 0, 0, False, "", Nothing, GetType(System.String), 17)
			' Elements for: Software - Setuppassword
			Me.AddElementFieldMapping("SoftwareEntity", "Setuppassword", "SETUPPASSWORD", True, FbDbType.VarChar, 100, 0, 0, False, "", Nothing, GetType(System.String), 18)
			' Elements for: Software - Softwaredescription
			Me.AddElementFieldMapping("SoftwareEntity", "Softwaredescription", "SOFTWAREDESCRIPTION", True, FbDbType.VarChar, 200, 0, 0, False, "", Nothing, GetType(System.String), 19)
			' Elements for: Software - Projectname
			Me.AddElementFieldMapping("SoftwareEntity", "Projectname", "PROJECTNAME", True, FbDbType.VarChar, 100, 0, 0, False, "", Nothing, GetType(System.String), 20)
		End Sub
		
#End Region
		
	End Class

End Namespace
