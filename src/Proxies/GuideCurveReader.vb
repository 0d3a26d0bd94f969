Friend NotInheritable Class GuideCurveReader
    Friend Shared Function GetGuideCurve(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.HeelFrontProfileLine
    End Function
End Class
