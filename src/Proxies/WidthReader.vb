Friend NotInheritable Class WidthReader
    Friend Shared Function [Get](o As Insert) As Double
        Return o.MetatarsalPadWidth
    End Function
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.P2PCagePointsX
    End Function
End Class
