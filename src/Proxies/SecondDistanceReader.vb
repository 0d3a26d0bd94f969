Friend NotInheritable Class SecondDistanceReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.FilletRadMultiplier
    End Function
End Class
