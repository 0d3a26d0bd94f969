''' <summary>
''' CStr on an argument that is already a String returns that same string unchanged.
''' </summary>
Friend NotInheritable Class TextConverter
    Friend Shared Function ToText(value As String) As String
        Return CStr(value)
    End Function
End Class
