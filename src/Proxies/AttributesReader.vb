''' <summary>
''' Returns DocumentSettings.FootAttributes as an untyped Object; AttributeSource.GetAttributes
''' returns the same value.
''' </summary>
Friend NotInheritable Class AttributesReader
    Friend Shared Function GetAttributes(s As DocumentSettings) As Object
        Return s.FootAttributes
    End Function
End Class
