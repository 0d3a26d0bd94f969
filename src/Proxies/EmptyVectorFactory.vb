''' <summary>
''' aylb returns Vector3d.Unset, the RhinoCommon sentinel vector whose IsValid is False.
''' </summary>
Friend NotInheritable Class EmptyVectorFactory
    Friend Shared Function aylb() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.Unset
    End Function
End Class
