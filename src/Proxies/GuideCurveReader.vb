Friend NotInheritable Class GuideCurveReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.Spine
    End Function
End Class
