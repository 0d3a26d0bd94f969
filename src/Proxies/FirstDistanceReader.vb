Friend NotInheritable Class FirstDistanceReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.NutCavityWidth
    End Function
End Class
