''' <summary>
''' Returns the Last's MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove Double, unchanged.
''' </summary>
Friend NotInheritable Class ivf
    Friend Shared Function ammk(o As Last) As Double
        Return o.MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove
    End Function
End Class
