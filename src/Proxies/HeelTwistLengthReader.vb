''' <summary>
''' Returns the RearFootTwistLengthAsPercentLastLength value of the given Insert as a Double.
''' </summary>
Friend NotInheritable Class HeelTwistLengthReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.RearFootTwistLengthAsPercentLastLength
    End Function
End Class
