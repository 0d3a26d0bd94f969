''' <summary>
''' Returns DocumentSettings.FootAttributes as an untyped Object, the same value that
''' AttributesReader returns.
''' </summary>
Friend NotInheritable Class AttributeSource
    Friend Shared Function GetAttributes(s As DocumentSettings) As Object
        Return s.FootAttributes
    End Function
End Class
