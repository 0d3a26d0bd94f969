''' <summary>
''' Returns DocumentSettings.SupportDimensionLinesAttributes converted with CType to
''' ObjectAttributes, so callers receive typed object attributes.
''' </summary>
Friend NotInheritable Class AttributeReaderLong
    Friend Shared Function GetAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.SupportDimensionLinesAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
