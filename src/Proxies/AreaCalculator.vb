Friend NotInheritable Class AreaCalculator
    ' Printed over the length only when the chop toe is included (CurveMeasurer).
    Friend Shared Function Calculate(ByVal l As Last) As Double
        Return l.ChopToeDistance
    End Function
End Class
