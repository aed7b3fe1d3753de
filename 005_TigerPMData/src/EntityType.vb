Option Strict Off
Option Explicit On

''' <summary>Enumeration which contains all possible entitytypes.</summary>
Public Enum EntityType
	''' <summary>
	''' Member order sets the values: ProjectEntity is 0 and ProjecttaskEntity is 1.
	''' </summary>
	ProjectEntity
	ProjecttaskEntity
End Enum
