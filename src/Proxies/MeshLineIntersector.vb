''' <summary>
''' Returns the points where the line crosses the mesh, and fills faceIds through ByRef with the
''' index of the face hit by each point.
''' </summary>
Friend NotInheritable Class MeshLineIntersector
    Friend Shared Function Intersect(mesh As Rhino.Geometry.Mesh, line As Rhino.Geometry.Line, ByRef faceIds As Integer()) As Rhino.Geometry.Point3d()
        Return Rhino.Geometry.Intersect.Intersection.MeshLine(mesh, line, faceIds)
    End Function
End Class
