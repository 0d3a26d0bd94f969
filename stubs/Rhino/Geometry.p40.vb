' Stand-in of the host's API (RhinoCommon), part #40 (feet): the mesh member the 3D foot's placing
' calls. Pulling points to a mesh gives each point's closest point on it, computed for real.
Namespace Rhino.Geometry
    Partial Public Class Mesh
        Public Function PullPointsToMesh(points As IEnumerable(Of Point3d)) As Point3d()
            Return points.Select(Function(p) ClosestPoint(p)).ToArray()
        End Function
    End Class
End Namespace
