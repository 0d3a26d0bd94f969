''' <summary>
''' Converts value to String using Visual Basic CStr rules; a type with no conversion to String
''' throws InvalidCastException.
''' </summary>
Friend NotInheritable Class ParameterEncoder
    Friend Shared Function Encode(ByVal value As Object) As String
        Return CStr(value)
    End Function
End Class
