Friend NotInheritable Class GuideCurveReader
    Friend Shared Function wre(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIG
    End Function
End Class
