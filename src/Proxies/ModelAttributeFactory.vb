''' <summary>
''' Returns the settings' LastCurveAttributes converted with CType, so the call throws at runtime if
''' the value cannot convert.
''' </summary>
Friend NotInheritable Class ModelAttributeFactory
    Friend Shared Function CreateAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.LastCurveAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
