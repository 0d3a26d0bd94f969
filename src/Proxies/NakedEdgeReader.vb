''' <summary>
''' Duplicates the Brep's naked edges as curves, including outer edges and excluding inner ones.
''' </summary>
Friend NotInheritable Class NakedEdgeReader
    Friend Shared Function GetEdges(b As Rhino.Geometry.Brep) As Rhino.Geometry.Curve()
        Return b.DuplicateNakedEdgeCurves(True, False)
    End Function
End Class
