''' <summary>
''' Helpers for the font gallery.
''' </summary>
Public Class ControlUtils

    Private Shared ReadOnly SymbolFamilies() As String = {"Symbol", "Wingdings", "Webdings", "Marlett", "Dingbats"}

    ''' <summary>
    ''' A symbol font draws pictures instead of letters, so a name shown in its own face is unreadable.
    ''' </summary>
    Public Shared Function IsSymbolFont(ByVal font As Font) As Boolean
        For Each family As String In SymbolFamilies
            If font.Name.IndexOf(family, StringComparison.OrdinalIgnoreCase) >= 0 Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
