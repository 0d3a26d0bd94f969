''' <summary>
''' Returns SupportAttributes as an untyped Object; AttributeReader returns the same setting cast to
''' ObjectAttributes.
''' </summary>
Friend NotInheritable Class BaseAttributesReader
    Friend Shared Function Invoke(s As DocumentSettings) As Object
        Return s.SupportAttributes
    End Function
End Class
