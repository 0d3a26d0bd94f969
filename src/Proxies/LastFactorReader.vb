''' <summary>
''' GetFactor returns the Last's FilletRadMultiplier, a Double, with no scaling applied.
''' </summary>
Friend NotInheritable Class LastFactorReader
    Friend Shared Function GetFactor(l As Last) As Double
        Return l.FilletRadMultiplier
    End Function
End Class
