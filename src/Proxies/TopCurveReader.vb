Friend NotInheritable Class TopCurveReader
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.TopUCurve
    End Function
End Class
