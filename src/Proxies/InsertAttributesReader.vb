''' <summary>
''' Returns the InsertAttributes value of the given document settings, typed only as Object.
''' </summary>
Friend NotInheritable Class InsertAttributesReader
    Friend Shared Function Invoke(s As DocumentSettings) As Object
        Return s.InsertAttributes
    End Function
End Class
