Friend NotInheritable Class GeometryMeasurer
    Friend Shared Function Measure(angle As Double) As Double
        Return Math.Tan(angle)
    End Function
    Friend Shared Function Measure(ByVal value As Double) As Double
        Return Math.Abs(value)
    End Function
End Class
