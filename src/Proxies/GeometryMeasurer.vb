''' <summary>
''' Returns the tangent of an angle given in radians, so Measure(π/4) gives 1.
''' </summary>
Friend NotInheritable Class GeometryMeasurer
    Friend Shared Function Measure(angle As Double) As Double
        Return Math.Tan(angle)
    End Function
End Class
