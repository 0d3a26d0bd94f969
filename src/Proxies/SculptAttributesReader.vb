''' <summary>
''' Returns DocumentSettings.LastAttributes as Object, so callers must convert it before use.
''' </summary>
Friend NotInheritable Class SculptAttributesReader
    Friend Shared Function Invoke(s As DocumentSettings) As Object
        Return s.LastAttributes
    End Function
End Class
