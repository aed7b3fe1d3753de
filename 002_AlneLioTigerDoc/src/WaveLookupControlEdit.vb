''' <summary>
''' The lookup editor that TXTextControlE keeps a reference to.
''' </summary>
Public Class WaveLookupControlEdit

End Class
