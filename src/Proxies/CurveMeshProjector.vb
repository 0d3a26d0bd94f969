''' <summary>
''' Projects a curve onto a mesh along direction, within tolerance, and returns every resulting
''' piece as an array.
''' </summary>
Friend NotInheritable Class CurveMeshProjector
    Friend Shared Function Project(curve As Rhino.Geometry.Curve, mesh As Rhino.Geometry.Mesh, direction As Rhino.Geometry.Vector3d, tolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.ProjectToMesh(curve, mesh, direction, tolerance)
    End Function
End Class
