''' <summary>
''' Builds nothing itself. It returns the settings' LastDimensionLinesAttributes, converted with
''' CType to ObjectAttributes.
''' </summary>
Friend NotInheritable Class MarkerAttributeFactory
    Friend Shared Function CreateAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.LastDimensionLinesAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
