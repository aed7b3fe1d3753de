' Records, once per process, how the Project and Projecttask entities map onto tables and columns,
' for callers of PersistenceInfoProviderSingleton.GetInstance(). The shared read-only initializer
' builds PersistenceInfoProviderCore, and its constructor adds each entity's table mapping and
' then each field's column mapping. The entity and field names are the same strings the field info
' provider uses, and the last argument of each field mapping repeats that field's index there.
' Renaming or reordering a field must therefore be done in both files.
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses

Namespace HelperClasses
	''' <summary>Singleton implementation of the PersistenceInfoProviderCore.</summary>
	Friend NotInheritable Class PersistenceInfoProviderSingleton

		''' <summary>
		''' The type initializer creates this once, on first use of the class.
		''' </summary>
		Private Shared ReadOnly _providerInstance As IPersistenceInfoProvider = New PersistenceInfoProviderCore()

        Private Sub New()
        End Sub

        Public Shared Function GetInstance() As IPersistenceInfoProvider
            Return _providerInstance
        End Function

    End Class

	''' <summary>Class which holds the persistence meta-data of all fields of all elements</summary>
	Friend Class PersistenceInfoProviderCore 
		Inherits PersistenceInfoProviderBase

        Friend Sub New()
            Init()
        End Sub

        ''' <summary>
        ''' InitClass(2) comes before any mapping is added, and 2 equals the number of entities
        ''' mapped by the next two calls.
        ''' </summary>
        Private Sub Init()
			Me.InitClass(2)
		 	Me.InitProjectEntityMappings()
			Me.InitProjecttaskEntityMappings()
        End Sub

        Private Sub InitProjectEntityMappings()
			' The trailing 7 equals the number of field mappings that follow (indexes 0 to 6), and
			' the 10 for ProjecttaskEntity works the same way. Change the number when a column is
			' added or removed.
			AddElementMapping("ProjectEntity", "PM", "Default", "PROJECT", 7)
			' Each column name is the field name in upper case. The flag after the column name is
			' False only for the key column of each table.
			AddElementFieldMapping("ProjectEntity", "Projectid", "PROJECTID", False, 4, 38, 0, 0, False, "", Nothing, GetType(String), 0)
			AddElementFieldMapping("ProjectEntity", "Projectstartdate", "PROJECTSTARTDATE", True, 15, 8, 0, 0, False, "", Nothing, GetType(System.DateTime), 1)
			AddElementFieldMapping("ProjectEntity", "Projectcompletiondate", "PROJECTCOMPLETIONDATE", True, 15, 8, 0, 0, False, "", Nothing, GetType(System.DateTime), 2)
			AddElementFieldMapping("ProjectEntity", "Projectdescription", "PROJECTDESCRIPTION", True, 13, 2147483647, 0, 0, False, "", Nothing, GetType(String), 3)
			AddElementFieldMapping("ProjectEntity", "Projectbudgetcost", "PROJECTBUDGETCOST", True, 7, 8, 4, 0, False, "", Nothing, GetType(Double), 4)
			AddElementFieldMapping("ProjectEntity", "Projectname", "PROJECTNAME", True, 16, 100, 0, 0, False, "", Nothing, GetType(String), 5)
			AddElementFieldMapping("ProjectEntity", "Projectstatus", "PROJECTSTATUS", True, 10, 4, 0, 0, False, "", Nothing, GetType(Int32), 6)
		End Sub

        Private Sub InitProjecttaskEntityMappings()
			AddElementMapping("ProjecttaskEntity", "PM", "Default", "PROJECTTASK", 10)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttaskid", "PROJECTTASKID", False, 4, 38, 0, 0, False, "", Nothing, GetType(String), 0)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttaskname", "PROJECTTASKNAME", True, 16, 100, 0, 0, False, "", Nothing, GetType(String), 1)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttaskfromdate", "PROJECTTASKFROMDATE", True, 15, 8, 0, 0, False, "", Nothing, GetType(System.DateTime), 2)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttasktodate", "PROJECTTASKTODATE", True, 15, 8, 0, 0, False, "", Nothing, GetType(System.DateTime), 3)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttaskdescription", "PROJECTTASKDESCRIPTION", True, 13, 2147483647, 0, 0, False, "", Nothing, GetType(String), 4)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttaskcriteria", "PROJECTTASKCRITERIA", True, 13, 2147483647, 0, 0, False, "", Nothing, GetType(String), 5)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttaskcost", "PROJECTTASKCOST", True, 7, 8, 4, 0, False, "", Nothing, GetType(Double), 6)
			' Both tables have a PROJECTID column, and here it has the same String type and length
			' of 38 as PROJECT.PROJECTID.
			AddElementFieldMapping("ProjecttaskEntity", "Projectid", "PROJECTID", True, 4, 38, 0, 0, False, "", Nothing, GetType(String), 7)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttasklabel", "PROJECTTASKLABEL", True, 10, 4, 0, 0, False, "", Nothing, GetType(Int32), 8)
			AddElementFieldMapping("ProjecttaskEntity", "Projecttaskstatus", "PROJECTTASKSTATUS", True, 10, 4, 0, 0, False, "", Nothing, GetType(Int32), 9)
		End Sub

	End Class
End Namespace
