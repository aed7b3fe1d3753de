Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System
Imports TigerPM.Data.FactoryClasses

Namespace HelperClasses

    ''' <summary>
    ''' Shared field accessors for ProjectEntity. The property order follows the field indexes 0 to
    ''' 6 registered in FieldInfoProviderCore.
    ''' </summary>
    Public Class ProjectFields
	
    
	''' <summary>Returns a new IEntityField object for the ProjectFieldIndex.Projectid field.</summary>
	Public Shared ReadOnly Property Projectid() As EntityField
		Get
			' This is the primary key: a non-nullable string of up to 38 characters.
			Return EntityFieldFactory.Create(ProjectFieldIndex.Projectid)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjectFieldIndex.Projectstartdate field.</summary>
	Public Shared ReadOnly Property Projectstartdate() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjectFieldIndex.Projectstartdate)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjectFieldIndex.Projectcompletiondate field.</summary>
	Public Shared ReadOnly Property Projectcompletiondate() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjectFieldIndex.Projectcompletiondate)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjectFieldIndex.Projectdescription field.</summary>
	Public Shared ReadOnly Property Projectdescription() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjectFieldIndex.Projectdescription)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjectFieldIndex.Projectbudgetcost field.</summary>
	Public Shared ReadOnly Property Projectbudgetcost() As EntityField
		Get
			' Mapped to a Double with scale 4, so fractional amounts survive the round trip.
			Return EntityFieldFactory.Create(ProjectFieldIndex.Projectbudgetcost)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjectFieldIndex.Projectname field.</summary>
	Public Shared ReadOnly Property Projectname() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjectFieldIndex.Projectname)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjectFieldIndex.Projectstatus field.</summary>
	Public Shared ReadOnly Property Projectstatus() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjectFieldIndex.Projectstatus)
		End Get
	End Property

    

End Class


''' <summary>
''' Shared field accessors for ProjecttaskEntity, in the order of the field indexes 0 to 9
''' registered in FieldInfoProviderCore.
''' </summary>
Public Class ProjecttaskFields
	
    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttaskid field.</summary>
	Public Shared ReadOnly Property Projecttaskid() As EntityField
		Get
			' This is the task's primary key: a non-nullable string of up to 38 characters, the
			' same size as the project key.
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttaskid)
		End Get
	End Property

    
    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttaskname field.</summary>
	Public Shared ReadOnly Property Projecttaskname() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttaskname)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttaskfromdate field.</summary>
	Public Shared ReadOnly Property Projecttaskfromdate() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttaskfromdate)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttasktodate field.</summary>
	Public Shared ReadOnly Property Projecttasktodate() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttasktodate)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttaskdescription field.</summary>
	Public Shared ReadOnly Property Projecttaskdescription() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttaskdescription)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttaskcriteria field.</summary>
	Public Shared ReadOnly Property Projecttaskcriteria() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttaskcriteria)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttaskcost field.</summary>
	Public Shared ReadOnly Property Projecttaskcost() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttaskcost)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projectid field.</summary>
	Public Shared ReadOnly Property Projectid() As EntityField
		Get
			' This is the task's foreign key to the project, nullable, at field index 7. It is
			' distinct from ProjectFields.Projectid, and comparing the two relates tasks to their
			' project.
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projectid)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttasklabel field.</summary>
	Public Shared ReadOnly Property Projecttasklabel() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttasklabel)
		End Get
	End Property

    
	''' <summary>Returns a new IEntityField object for the ProjecttaskFieldIndex.Projecttaskstatus field.</summary>
	Public Shared ReadOnly Property Projecttaskstatus() As EntityField
		Get
			Return EntityFieldFactory.Create(ProjecttaskFieldIndex.Projecttaskstatus)
		End Get
	End Property

    

End Class
End Namespace
