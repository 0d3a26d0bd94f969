''' <summary>
''' Returns a Last's LongHeelGirthOfLastTrimmedByOrthotic value as a Double.
''' </summary>
Friend NotInheritable Class SecondaryDivisorReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LongHeelGirthOfLastTrimmedByOrthotic
    End Function
End Class
