''' <summary>
''' One entry of a ParagraphCollection. The collection sorts its entries by their public
''' properties, which it reaches through property descriptors.
''' </summary>
Public Class Paragraph

End Class
