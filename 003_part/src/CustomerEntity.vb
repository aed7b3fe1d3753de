Imports System.IO
Imports System.Xml.Serialization
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace AlneLio.Company.EntityClasses

    ''' <summary>
    ''' A customer's account with its modules, exchanged with the account service as XML
    ''' </summary>
    Public Class CustomerEntity

        Public [Module] As New List(Of ModuleEntity)

        ''' <summary>
        ''' One serializer is built for the type and shared by every instance.
        ''' </summary>
        Private Shared Serializer As New XmlSerializer(GetType(CustomerEntity))

        Public Sub ReadXml(ByVal xml As String)
            Using reader As New StringReader(xml)
                ' The XML is parsed into a new CustomerEntity, and only that object's module list
                ' replaces this one's.
                [Module] = CType(Serializer.Deserialize(reader), CustomerEntity).Module
            End Using
        End Sub

        ''' <summary>
        ''' The result comes back through xml. Because a StringWriter is used, the XML declaration
        ''' names UTF-16.
        ''' </summary>
        Public Sub WriteXml(ByVal aspects As XmlFormatAspect, ByRef xml As String)
            Using writer As New StringWriter()
                Serializer.Serialize(writer, Me)
                xml = writer.ToString()
            End Using
        End Sub

    End Class

End Namespace
