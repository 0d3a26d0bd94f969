''' <summary>
''' Returns the NurbsCurve that the given Last's CLt property gives.
''' </summary>
Friend NotInheritable Class pk
    Friend Shared Function ubp(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLt
    End Function
End Class
