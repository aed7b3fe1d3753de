''' <summary>
''' Declares this class with no members of its own in this body.
''' </summary>
Public Class uiTaskTimeChart

End Class
