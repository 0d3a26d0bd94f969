''' <summary>
''' Returns Point3d.Unset, RhinoCommon's marker for a point that holds no value.
''' </summary>
Friend NotInheritable Class UnsetPointProvider
    Friend Shared Function GetPoint() As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Unset
    End Function
End Class
