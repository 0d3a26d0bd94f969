''' <summary>
''' Pulls curves onto Brep faces or meshes, moving each point to the closest spot on the surface.
''' Pull and PullToFace make the same call.
''' </summary>
Friend NotInheritable Class CurvePuller
    Friend Shared Function Pull(curve As Rhino.Geometry.Curve, face As Rhino.Geometry.BrepFace, tolerance As Double) As Rhino.Geometry.Curve()
        Return curve.PullToBrepFace(face, tolerance)
    End Function

    Friend Shared Function PullToFace(curve As Rhino.Geometry.Curve, face As Rhino.Geometry.BrepFace, tolerance As Double) As Rhino.Geometry.Curve()
        Return curve.PullToBrepFace(face, tolerance)
    End Function
    ''' <summary>
    ''' The mesh comes first here but is still handed to curve.PullToMesh, and the result is a
    ''' polyline curve.
    ''' </summary>
    Friend Shared Function PullToMesh(mesh As Rhino.Geometry.Mesh, curve As Rhino.Geometry.Curve, tolerance As Double) As Rhino.Geometry.PolylineCurve
        Return curve.PullToMesh(mesh, tolerance)
    End Function
End Class
