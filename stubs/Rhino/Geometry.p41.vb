' Stand-in for RhinoCommon's Brep members that the orthotic, sandal and flattening commands call: naked edges (an open brep's
' edges all are naked, a closed one has none, as the stand-in keeps no face adjacency).
Namespace Rhino.Geometry

    Partial Public Class Brep
        Public Function DuplicateNakedEdgeCurves(nakedOuter As Boolean, nakedInner As Boolean) As Curve()
            If m_solid OrElse Not nakedOuter Then Return New Curve() {}
            Return m_edges.Select(Function(e) e.m_crv.DuplicateCurve()).ToArray()
        End Function
    End Class
End Namespace
