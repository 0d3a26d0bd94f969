''' <summary>
''' Converts the settings' LastDimensionsAttributes with CType, which throws InvalidCastException if
''' the stored value cannot convert.
''' </summary>
Friend NotInheritable Class OutlineAttributeFactory
    Friend Shared Function CreateAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.LastDimensionsAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
