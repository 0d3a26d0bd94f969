''' <summary>
''' Returns DocumentSettings.SupportDimensionsAttributes converted with CType to ObjectAttributes,
''' for callers that need typed attributes.
''' </summary>
Friend NotInheritable Class AttributeReaderAlt
    Friend Shared Function GetAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.SupportDimensionsAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
