Friend NotInheritable Class axl
    ''' <summary>
    ''' Returns the XAxis direction vector of the given RhinoCommon Plane.
    ''' </summary>
    Friend Shared Function wri(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.XAxis
    End Function
End Class
