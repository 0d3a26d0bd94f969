Friend NotInheritable Class TopCurveReader
    Friend Shared Function GetTopCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDp
    End Function
End Class
