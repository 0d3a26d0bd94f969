''' <summary>
''' Returns DocumentSettings.SupportAttributes converted with CType to ObjectAttributes, for callers
''' that need the typed value.
''' </summary>
Friend NotInheritable Class AttributeReader
    Friend Shared Function GetAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.SupportAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
