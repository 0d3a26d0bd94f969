''' <summary>
''' wrs returns the Last's FilletRadMultiplier as a Double.
''' </summary>
Friend NotInheritable Class FilletRatioReader
    Friend Shared Function wrs(o As Last) As Double
        Return o.FilletRadMultiplier
    End Function
End Class
