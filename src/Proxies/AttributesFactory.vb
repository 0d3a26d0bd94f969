''' <summary>
''' ubf returns DocumentSettings.LastAttributes cast to ObjectAttributes, the same result as
''' AttributeFactory.Create.
''' </summary>
Friend NotInheritable Class AttributesFactory
    Friend Shared Function ubf(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.LastAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
