''' <summary>
''' Reads the insert's ForeFootTwistAngle value and returns it unchanged as a Double.
''' </summary>
Friend NotInheritable Class ToeTwistReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.ForeFootTwistAngle
    End Function
End Class
