Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses

Namespace HelperClasses
	''' <summary>Singleton implementation of the FieldInfoProviderCore.</summary>
	Friend NotInheritable Class FieldInfoProviderSingleton

		''' <summary>
		''' The type initializer creates this on first use of the class, so there is one provider
		''' and its setup runs once.
		''' </summary>
		Private Shared ReadOnly _providerInstance As IFieldInfoProvider = New FieldInfoProviderCore()

        Private Sub New()
        End Sub

        Public Shared Function GetInstance() As IFieldInfoProvider
            Return _providerInstance
        End Function

    End Class

	''' <summary>Class which holds the meta-data of all fields of all elements as .net type, default value type information and more</summary>
	Friend Class FieldInfoProviderCore 
		Inherits FieldInfoProviderBase

        Friend Sub New()
            Init()
        End Sub

        ''' <summary>
        ''' The order matters. InitClass(2) runs first, and 2 equals the number of entities the next
        ''' two calls register. ConstructElementFieldStructures runs last, after every field has
        ''' been added.
        ''' </summary>
        Private Sub Init()
			Me.InitClass(2)
		 	Me.InitProjectEntityInfos()
			Me.InitProjecttaskEntityInfos()
			Me.ConstructElementFieldStructures(InheritanceInfoProviderSingleton.GetInstance())
        End Sub

        Private Sub InitProjectEntityInfos()
			' The integer after the four flags is the field's position, 0 to 6 here. The first
			' flag is set and the last flag is cleared only on Projectid. 2147483647 is
			' Int32.MaxValue.
			AddElementFieldInfo("ProjectEntity", "Projectid", GetType(String), True, False, False, False, 0, 38, 0, 0)
			AddElementFieldInfo("ProjectEntity", "Projectstartdate", GetType(System.DateTime), False, False, False, True, 1, 8, 0, 0)
			AddElementFieldInfo("ProjectEntity", "Projectcompletiondate", GetType(System.DateTime), False, False, False, True, 2, 8, 0, 0)
			AddElementFieldInfo("ProjectEntity", "Projectdescription", GetType(String), False, False, False, True, 3, 2147483647, 0, 0)
			AddElementFieldInfo("ProjectEntity", "Projectbudgetcost", GetType(Double), False, False, False, True, 4, 8, 4, 0)
			AddElementFieldInfo("ProjectEntity", "Projectname", GetType(String), False, False, False, True, 5, 100, 0, 0)
			AddElementFieldInfo("ProjectEntity", "Projectstatus", GetType(Int32), False, False, False, True, 6, 4, 0, 0)
		End Sub
        Private Sub InitProjecttaskEntityInfos()
			AddElementFieldInfo("ProjecttaskEntity", "Projecttaskid", GetType(String), True, False, False, False, 0, 38, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttaskname", GetType(String), False, False, False, True, 1, 100, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttaskfromdate", GetType(System.DateTime), False, False, False, True, 2, 8, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttasktodate", GetType(System.DateTime), False, False, False, True, 3, 8, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttaskdescription", GetType(String), False, False, False, True, 4, 2147483647, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttaskcriteria", GetType(String), False, False, False, True, 5, 2147483647, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttaskcost", GetType(Double), False, False, False, True, 6, 8, 4, 0)
			' This is the only field with the second flag set. It keeps the String type and the
			' length of 38 used by ProjectEntity.Projectid.
			AddElementFieldInfo("ProjecttaskEntity", "Projectid", GetType(String), False, True, False, True, 7, 38, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttasklabel", GetType(Int32), False, False, False, True, 8, 4, 0, 0)
			AddElementFieldInfo("ProjecttaskEntity", "Projecttaskstatus", GetType(Int32), False, False, False, True, 9, 4, 0, 0)
		End Sub
	End Class
End Namespace
