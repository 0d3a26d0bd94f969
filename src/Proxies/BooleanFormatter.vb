''' <summary>
''' Converts a Boolean to text with Convert.ToString, giving "True" or "False".
''' </summary>
Friend NotInheritable Class BooleanFormatter
    Friend Shared Function Format(value As Boolean) As String
        Return Convert.ToString(value)
    End Function
End Class
