''' <summary>
''' Both methods read the settings' InsertCurveAttributes. Create returns it as a plain Object,
''' while aaeo casts it with CType, which throws InvalidCastException for any other type.
''' </summary>
Friend NotInheritable Class ObjectAttributesFactory
    Friend Shared Function Create(settings As DocumentSettings) As Object
        Return settings.InsertCurveAttributes
    End Function
    Friend Shared Function aaeo(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.InsertCurveAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
