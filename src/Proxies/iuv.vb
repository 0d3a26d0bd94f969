''' <summary>
''' Reads the Last's LateralInstepSurfacingCurveMaxPercentOfInstepGirthToMove as a Double, as
''' stored.
''' </summary>
Friend NotInheritable Class iuv
    Friend Shared Function amlq(o As Last) As Double
        Return o.LateralInstepSurfacingCurveMaxPercentOfInstepGirthToMove
    End Function
End Class
