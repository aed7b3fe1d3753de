Imports System.Runtime.Serialization
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace EntityClasses
    ''' <summary>
    ''' Base class for all entities. 
    ''' </summary>
    <Serializable()> _
    Public MustInherit Class CommonEntityBase
        Inherits EntityBase2
#Region "Fields"

#End Region

#Region "Constructors"

        ''' <summary>
        ''' CTor for de-serialization.
        ''' </summary>
        ''' <param name="info"></param>
        ''' <param name="context"></param>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            ' Restores the base state first, so derived deserialization constructors can read
            ' their own values afterwards.
            MyBase.New(info, context)
        End Sub

        ''' <summary>
        ''' CTor
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' CTor
        ''' </summary>
        ''' <param name="name"></param>
        Public Sub New(name As String)
            ' The entity name given by the derived class, such as "BannerEntity", goes straight to
            ' the base.
            MyBase.New(name)
        End Sub

#End Region

#Region "Properties"

#End Region

#Region "Functions"


#End Region
    End Class
End Namespace
