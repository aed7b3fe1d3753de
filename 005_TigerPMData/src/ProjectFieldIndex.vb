Option Strict Off
Option Explicit On


''' <summary>Enumeration which specifies the field index of all the fields of the Projectentity type.<br/><br/>
''' Enum definition: Project<br/>
''' </summary>
Public Enum ProjectFieldIndex
    ''' <summary>Member representing the Projectid field of the type Project</summary>
    Projectid
    ''' <summary>Member representing the Projectstartdate field of the type Project</summary>
    Projectstartdate
    ''' <summary>Member representing the Projectcompletiondate field of the type Project</summary>
    Projectcompletiondate
    ''' <summary>Member representing the Projectdescription field of the type Project</summary>
    Projectdescription
    ''' <summary>Member representing the Projectbudgetcost field of the type Project</summary>
    Projectbudgetcost
    ''' <summary>Member representing the Projectname field of the type Project</summary>
    Projectname
    ''' <summary>Member representing the Projectstatus field of the type Project</summary>
    Projectstatus
    ''' <summary>Dummy value, this value can be used to obtain the total amount of elements in this enum.</summary>
    AmountOfFields
End Enum
