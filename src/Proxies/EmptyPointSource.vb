''' <summary>
''' Returns Point3d.Unset, the RhinoCommon sentinel point whose IsValid is False.
''' </summary>
Friend NotInheritable Class EmptyPointSource
    Friend Shared Function GetPoint() As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Unset
    End Function
End Class
