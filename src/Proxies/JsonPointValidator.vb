Friend NotInheritable Class JsonPointValidator
    ''' <summary>
    ''' Returns True when json is Nothing or empty; text holding only whitespace counts as not
    ''' empty.
    ''' </summary>
    Friend Shared Function IsEmpty(json As String) As Boolean
        Return String.IsNullOrEmpty(json)
    End Function
End Class
