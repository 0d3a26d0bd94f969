' Stand-in for RhinoCommon's Brep edge curves and curve-to-mesh projection: edge curves are copied for real; projection onto a mesh, which only the CAD system can do, returns nothing.
Namespace Rhino.Geometry

    Partial Public MustInherit Class Curve
        Public Shared Function ProjectToMesh(curve As Curve, mesh As Mesh, direction As Vector3d, tolerance As Double) As Curve()
            Return New Curve() {}
        End Function
    End Class

    Partial Public Class Brep
        Public ReadOnly Property Curves3D As Collections.BrepCurveList
            Get
                Return New Collections.BrepCurveList(m_edges.Select(Function(e) e.m_crv).ToList())
            End Get
        End Property
        Public Function DuplicateEdgeCurves() As Curve()
            Return m_edges.Select(Function(e) e.m_crv.DuplicateCurve()).ToArray()
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry.Collections
    <Serializable>
    Partial Public Class BrepCurveList
        Inherits ObjectModel.ReadOnlyCollection(Of Curve)
        Friend Sub New(curves As IList(Of Curve))
            MyBase.New(curves)
        End Sub
    End Class
End Namespace
