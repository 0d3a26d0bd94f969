''' <summary>
''' Atan wraps Math.Atan and gives radians in (-π/2, π/2), so Atan(1) ≈ 0.785, the same as
''' AngleFunction.wss.
''' </summary>
Friend NotInheritable Class AngleMath
    Friend Shared Function Atan(value As Double) As Double
        Return Math.Atan(value)
    End Function
End Class
