Friend NotInheritable Class InnerCurveReader
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CHA
    End Function
End Class
