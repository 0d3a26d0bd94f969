''' <summary>
''' wss returns Math.Atan in radians, between -π/2 and π/2; for example, 1 gives about 0.785.
''' </summary>
Friend NotInheritable Class AngleFunction
    Friend Shared Function wss(value As Double) As Double
        Return Math.Atan(value)
    End Function
End Class
