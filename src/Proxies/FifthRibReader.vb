''' <summary>
''' GetFifthRib returns the Bottom's QuadrantCurve as a NURBS curve.
''' </summary>
Friend NotInheritable Class FifthRibReader
    Friend Shared Function GetFifthRib(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.QuadrantCurve
    End Function
End Class
