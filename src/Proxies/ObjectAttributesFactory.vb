Friend NotInheritable Class ObjectAttributesFactory
    Friend Shared Function Create(settings As DocumentSettings) As Object
        Return settings.InsertCurveAttributes
    End Function
End Class
