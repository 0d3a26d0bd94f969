''' <summary>
''' GetValue and Resolve both return the dimension's NumericValue, the measured value as a Double
''' rather than its display text.
''' </summary>
Friend NotInheritable Class ObjectIdResolver
    Friend Shared Function GetValue(dimension As Rhino.Geometry.Dimension) As Double
        Return dimension.NumericValue
    End Function
    Friend Shared Function Resolve(dimension As Rhino.Geometry.Dimension) As Double
        Return dimension.NumericValue
    End Function
End Class
