Friend NotInheritable Class AreaCalculator
    Friend Shared Function GetOffset(l As Last) As Double
        Return l.ChopToeDistance
    End Function
End Class
