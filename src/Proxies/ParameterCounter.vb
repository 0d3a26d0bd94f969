''' <summary>
''' Returns the character count of the string, which is zero for an empty string; passing Nothing
''' throws NullReferenceException.
''' </summary>
Friend NotInheritable Class ParameterCounter
    Friend Shared Function GetLength(s As String) As Integer
        Return s.Length
    End Function
End Class
