Friend NotInheritable Class crl
    ''' <summary>
    ''' Converts DocumentSettings.FootCurveAttributes to ObjectAttributes with CType. A value that
    ''' cannot convert makes the cast throw.
    ''' </summary>
    Friend Shared Function aafi(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.FootCurveAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
