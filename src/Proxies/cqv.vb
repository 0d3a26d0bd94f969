Friend NotInheritable Class cqv
    ''' <summary>
    ''' Converts DocumentSettings.InsertDimensionsAttributes to ObjectAttributes with CType. A value
    ''' that cannot convert makes the cast throw.
    ''' </summary>
    Friend Shared Function aaec(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.InsertDimensionsAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
