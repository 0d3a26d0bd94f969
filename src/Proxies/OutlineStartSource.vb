''' <summary>
''' Returns the Last's CLbm curve, paired with CLbl from OutlineEndSource.
''' </summary>
Friend NotInheritable Class OutlineStartSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLbm
    End Function
End Class
