Friend NotInheritable Class VectorUnitizer
    Friend Shared Function Invoke(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return vector / vector.Length
    End Function
End Class
