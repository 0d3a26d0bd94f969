Friend NotInheritable Class AreaCalculator
    Friend Shared Function GetOffset(l As Last) As Double
        Return l.ChopToeDistance
    End Function
    ' Printed over the length only when the chop toe is included (CurveMeasurer).
    Friend Shared Function Calculate(ByVal l As Last) As Double
        Return l.ChopToeDistance
    End Function
    Friend Shared Function GetHeelCut(o As Last) As Double
        Return o.ChopToeDistance
    End Function
End Class
