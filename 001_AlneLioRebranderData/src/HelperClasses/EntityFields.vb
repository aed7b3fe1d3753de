' Gives code one named shared property for each field of the four entities, so that queries,
' filters and sorts can refer to a column without spelling out its entity name or index. Every
' getter calls EntityFieldFactory.Create with a field-index enum value, and Create reads
' FieldInfoProviderSingleton's metadata, so each property access builds a new field object. The
' properties are typed EntityField2 while Create returns IEntityField2; that narrowing compiles
' only because Option Strict is Off, and it is checked at run time.
Option Strict Off
Option Explicit On
Imports SD.LLBLGen.Pro.ORMSupportClasses


Namespace HelperClasses

	''' <summary>Used to get a strongly typed reference to the fields of the related entity ActivationEntity througout the project.</summary>
	Public Class ActivationFields
	
		''' <summary>modulename</summary>
		Public Shared ReadOnly Property Modulename() As EntityField2
			Get
				' Resolves to position 0 of "ActivationEntity", which the provider registers as a
				' String of length 100.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(ActivationFieldIndex.Modulename)
			End Get
		End Property

		''' <summary>activationd</summary>
		Public Shared ReadOnly Property Activationd() As EntityField2
			Get
				' Activationd is the only DateTime field among the Activation fields; the provider
				' registers it at index 1.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(ActivationFieldIndex.Activationd)
			End Get
		End Property

		''' <summary>activationm</summary>
		Public Shared ReadOnly Property Activationm() As EntityField2
			Get
				' This getter and the next three return Byte() fields, each registered with length
				' 2147483647, which is Int32.MaxValue.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(ActivationFieldIndex.Activationm)
			End Get
		End Property

		''' <summary>activationt</summary>
		Public Shared ReadOnly Property Activationt() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(ActivationFieldIndex.Activationt)
			End Get
		End Property

		''' <summary>activationtp</summary>
		Public Shared ReadOnly Property Activationtp() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(ActivationFieldIndex.Activationtp)
			End Get
		End Property

		''' <summary>activatione</summary>
		Public Shared ReadOnly Property Activatione() As EntityField2
			Get
				' Activatione is the last Activation field, at index 5, so a new field would need
				' both an enum member and an AddElementFieldInfo call at index 6.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(ActivationFieldIndex.Activatione)
			End Get
		End Property


	End Class
	
	''' <summary>Used to get a strongly typed reference to the fields of the related entity AppinfoEntity througout the project.</summary>
	Public Class AppinfoFields
	
		''' <summary>apppropertyname</summary>
		Public Shared ReadOnly Property Apppropertyname() As EntityField2
			Get
				' Appinfo has two fields: a String of length 100 at index 0 and a value at index 1
				' registered with the Int32.MaxValue length.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(AppinfoFieldIndex.Apppropertyname)
			End Get
		End Property

		''' <summary>propertyvalue</summary>
		Public Shared ReadOnly Property Propertyvalue() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(AppinfoFieldIndex.Propertyvalue)
			End Get
		End Property


	End Class
	
	''' <summary>Used to get a strongly typed reference to the fields of the related entity BannerEntity througout the project.</summary>
	Public Class BannerFields
	
		''' <summary>bannerid</summary>
		Public Shared ReadOnly Property Bannerid() As EntityField2
			Get
				' Bannerid is registered as a String of length 38 at index 0, the same length as
				' SoftwareFields.Softwareid.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(BannerFieldIndex.Bannerid)
			End Get
		End Property

		''' <summary>bannerimage</summary>
		Public Shared ReadOnly Property Bannerimage() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(BannerFieldIndex.Bannerimage)
			End Get
		End Property

		''' <summary>software</summary>
		Public Shared ReadOnly Property Software() As EntityField2
			Get
				' Software is the only Banner field whose second flag is set in the provider, and
				' its String length of 38 equals that of SoftwareFields.Softwareid.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(BannerFieldIndex.Software)
			End Get
		End Property

		''' <summary>bannerurl</summary>
		Public Shared ReadOnly Property Bannerurl() As EntityField2
			Get
				' Bannerurl is registered with length 2147483647, as is Bannerimage.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(BannerFieldIndex.Bannerurl)
			End Get
		End Property


	End Class
	
	''' <summary>Used to get a strongly typed reference to the fields of the related entity SoftwareEntity througout the project.</summary>
	Public Class SoftwareFields
	
		''' <summary>softwareid</summary>
		Public Shared ReadOnly Property Softwareid() As EntityField2
			Get
				' Softwareid sits at index 0 of "SoftwareEntity"; this class exposes 21 fields, at
				' indexes 0 to 20 in the order of the getters below.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Softwareid)
			End Get
		End Property

		''' <summary>softwarename</summary>
		Public Shared ReadOnly Property Softwarename() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Softwarename)
			End Get
		End Property

		''' <summary>softwareskin</summary>
		Public Shared ReadOnly Property Softwareskin() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Softwareskin)
			End Get
		End Property

		''' <summary>mainwebsite</summary>
		Public Shared ReadOnly Property Mainwebsite() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Mainwebsite)
			End Get
		End Property

		''' <summary>companyname</summary>
		Public Shared ReadOnly Property Companyname() As EntityField2
			Get
				' Companyname and Companycontact share the same String length of 150, at indexes 4
				' and 5.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Companyname)
			End Get
		End Property

		''' <summary>companycontact</summary>
		Public Shared ReadOnly Property Companycontact() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Companycontact)
			End Get
		End Property

		''' <summary>helpurl</summary>
		Public Shared ReadOnly Property Helpurl() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Helpurl)
			End Get
		End Property

		''' <summary>updateurl</summary>
		Public Shared ReadOnly Property Updateurl() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Updateurl)
			End Get
		End Property

		''' <summary>desktopshortcut</summary>
		Public Shared ReadOnly Property Desktopshortcut() As EntityField2
			Get
				' Desktopshortcut and Quicklaunchshortcut are Strings limited to 20, the same
				' length as Showtrial.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Desktopshortcut)
			End Get
		End Property

		''' <summary>quicklaunchshortcut</summary>
		Public Shared ReadOnly Property Quicklaunchshortcut() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Quicklaunchshortcut)
			End Get
		End Property

		''' <summary>comments</summary>
		Public Shared ReadOnly Property Comments() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Comments)
			End Get
		End Property

		''' <summary>iconimage</summary>
		Public Shared ReadOnly Property Iconimage() As EntityField2
			Get
				' Iconimage, Logoimage and Splashimage, at indexes 11 to 13, are the only Byte()
				' fields of Software.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Iconimage)
			End Get
		End Property

		''' <summary>logoimage</summary>
		Public Shared ReadOnly Property Logoimage() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Logoimage)
			End Get
		End Property

		''' <summary>splashimage</summary>
		Public Shared ReadOnly Property Splashimage() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Splashimage)
			End Get
		End Property

		''' <summary>showtrial</summary>
		Public Shared ReadOnly Property Showtrial() As EntityField2
			Get
				' Showtrial is registered as a String, not a Boolean, so comparisons against it
				' take string values.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Showtrial)
			End Get
		End Property

		''' <summary>optinhtml</summary>
		Public Shared ReadOnly Property Optinhtml() As EntityField2
			Get
				' Optinhtml, like Description, has the Int32.MaxValue length, unlike the bounded
				' text fields around it.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Optinhtml)
			End Get
		End Property

		''' <summary>activation</summary>
		Public Shared ReadOnly Property Activation() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Activation)
			End Get
		End Property

		''' <summary>description</summary>
		Public Shared ReadOnly Property Description() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Description)
			End Get
		End Property

		''' <summary>setuppassword</summary>
		Public Shared ReadOnly Property Setuppassword() As EntityField2
			Get
				' Setuppassword is read through the same path as every other field; the provider
				' gives it length 100 at index 18.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Setuppassword)
			End Get
		End Property

		''' <summary>softwaredescription</summary>
		Public Shared ReadOnly Property Softwaredescription() As EntityField2
			Get
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Softwaredescription)
			End Get
		End Property

		''' <summary>projectname</summary>
		Public Shared ReadOnly Property Projectname() As EntityField2
			Get
				' Projectname is the last Software field, at index 20, so a new field would take
				' index 21.
				Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldFactory.Create(SoftwareFieldIndex.Projectname)
			End Get
		End Property


	End Class
	
End Namespace
