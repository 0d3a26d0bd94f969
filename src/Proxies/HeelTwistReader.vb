''' <summary>
''' Returns the RearFootTwistAngle value of the given Insert as a Double.
''' </summary>
Friend NotInheritable Class HeelTwistReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.RearFootTwistAngle
    End Function
End Class
