' Stand-in of the host's API (RhinoCommon): the mesh member the 3D foot's placing
' calls. Pulling points to a mesh gives each point's closest point on it, computed for real.
Namespace Rhino.Geometry
    Partial Public Class Mesh
        Public Function PullPointsToMesh(points As IEnumerable(Of Point3d)) As Point3d()
            Return points.Select(Function(p) ClosestPoint(p)).ToArray()
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    Partial Public Structure Transform
        ''' <summary>Turns by roll about world X, then pitch about world Y, then yaw about world Z (radians).</summary>
        Public Shared Function RotationZYX(yaw As Double, pitch As Double, roll As Double) As Transform
            Return Rotation(yaw, Vector3d.ZAxis, Point3d.Origin) * Rotation(pitch, Vector3d.YAxis, Point3d.Origin) * Rotation(roll, Vector3d.XAxis, Point3d.Origin)
        End Function
    End Structure
End Namespace

Namespace Rhino.Geometry
    Partial Public Class Mesh
        ''' <summary>Splitting a mesh is modelling only the CAD system does: no pieces here.</summary>
        Public Function Split(plane As Plane) As Mesh()
            Return New Mesh() {}
        End Function
    End Class
End Namespace
