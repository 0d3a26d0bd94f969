''' <summary>
''' Reads MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove from a Last as a Double.
''' </summary>
Friend NotInheritable Class FirstTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove
    End Function
End Class
