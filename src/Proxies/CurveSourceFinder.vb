''' <summary>
''' Find and GetCurve both return the last's CLbf curve and can replace each other.
''' </summary>
Friend NotInheritable Class CurveSourceFinder
    Friend Shared Function Find(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLbf
    End Function
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLbf
    End Function
End Class
