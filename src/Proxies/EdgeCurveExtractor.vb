''' <summary>
''' Returns duplicated copies of all edge curves of a Brep through DuplicateEdgeCurves.
''' </summary>
Friend NotInheritable Class EdgeCurveExtractor
    Friend Shared Function GetEdges(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Curve()
        Return brep.DuplicateEdgeCurves()
    End Function
End Class
