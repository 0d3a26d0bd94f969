''' <summary>
''' Reads the insert's ForeFootTwistLengthAsPercentLastLength value and returns it unchanged.
''' </summary>
Friend NotInheritable Class ToeTwistLengthReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.ForeFootTwistLengthAsPercentLastLength
    End Function
End Class
