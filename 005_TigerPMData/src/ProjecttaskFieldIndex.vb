Option Strict Off
Option Explicit On


''' <summary>Enumeration which specifies the field index of all the fields of the Projecttaskentity type.<br/><br/>
''' Enum definition: Projecttask<br/>
''' </summary>
Public Enum ProjecttaskFieldIndex
    ''' <summary>Member representing the Projecttaskid field of the type Projecttask</summary>
    Projecttaskid
    ''' <summary>Member representing the Projecttaskname field of the type Projecttask</summary>
    Projecttaskname
    ''' <summary>Member representing the Projecttaskfromdate field of the type Projecttask</summary>
    Projecttaskfromdate
    ''' <summary>Member representing the Projecttasktodate field of the type Projecttask</summary>
    Projecttasktodate
    ''' <summary>Member representing the Projecttaskdescription field of the type Projecttask</summary>
    Projecttaskdescription
    ''' <summary>Member representing the Projecttaskcriteria field of the type Projecttask</summary>
    Projecttaskcriteria
    ''' <summary>Member representing the Projecttaskcost field of the type Projecttask</summary>
    Projecttaskcost
    ''' <summary>Member representing the Projectid field of the type Projecttask</summary>
    Projectid
    ''' <summary>Member representing the Projecttasklabel field of the type Projecttask</summary>
    Projecttasklabel
    ''' <summary>Member representing the Projecttaskstatus field of the type Projecttask</summary>
    Projecttaskstatus
    ''' <summary>Dummy value, this value can be used to obtain the total amount of elements in this enum.</summary>
    AmountOfFields
End Enum
