''' <summary>
''' Returns the vertex's point on the SubD limit surface.
''' </summary>
Friend NotInheritable Class SurfacePointReader
    Friend Shared Function Invoke(v As Rhino.Geometry.SubDVertex) As Rhino.Geometry.Point3d
        Return v.SurfacePoint()
    End Function
End Class
