''' <summary>
''' Reads two unrelated values: the IncludeShapeFactorAnkleSection flag of a last, and the
''' MedialQuadrantCurve of a bottom.
''' </summary>
Friend NotInheritable Class CurveReader
    Friend Shared Function whq(l As Last) As Boolean
        Return l.IncludeShapeFactorAnkleSection
    End Function
End Class
''' <summary>
''' All three readers return the same MedialQuadrantCurve, so GetFirstRib does not give a separate
''' curve.
''' </summary>
Friend NotInheritable Class CurveReader3
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.MedialQuadrantCurve
    End Function
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.MedialQuadrantCurve
    End Function
    Friend Shared Function GetFirstRib(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.MedialQuadrantCurve
    End Function
End Class
