''' <summary>
''' Returns the Last's CLbl curve, paired with CLbm from OutlineStartSource.
''' </summary>
Friend NotInheritable Class OutlineEndSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLbl
    End Function
End Class
