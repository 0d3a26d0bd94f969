Friend NotInheritable Class VectorUnitizer
    Friend Shared Function Unitize(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(vector.Unitize(), vector, vector)
    End Function
    Friend Shared Function Invoke(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return vector / vector.Length
    End Function
End Class
