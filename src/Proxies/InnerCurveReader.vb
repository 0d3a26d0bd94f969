Friend NotInheritable Class InnerCurveReader
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CHA
    End Function
    ' As the bottom's body design (Bottom.DesignBodyForBottoms.vb) calls it:
    Friend Shared Function GetInnerCurve(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CST
    End Function
End Class
