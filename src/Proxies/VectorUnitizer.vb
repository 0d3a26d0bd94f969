''' <summary>
''' Seven members that each receive a copy of the vector, because Vector3d is a structure passed
''' ByVal, call Unitize on that copy and return it. Both branches of the If return the same copy, so
''' Unitize's Boolean does not change what comes back. For example, (3,0,4) comes back as
''' (0.6,0,0.8), while the caller's variable stays as it was. Reverse, Invert and Opposite do the
''' same and do not flip the direction.
''' </summary>
Friend NotInheritable Class VectorUnitizer
    Friend Shared Function Unitize(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(vector.Unitize(), vector, vector)
    End Function
    Friend Shared Function Invoke(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(vector.Unitize(), vector, vector)
    End Function
    Friend Shared Function Apply(v As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(v.Unitize(), v, v)
    End Function
    Friend Shared Function Reverse(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(vector.Unitize(), vector, vector)
    End Function
    Friend Shared Function Invert(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(vector.Unitize(), vector, vector)
    End Function
    Friend Shared Function Opposite(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(vector.Unitize(), vector, vector)
    End Function
    Friend Shared Function upz(ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return If(vector.Unitize(), vector, vector)
    End Function
End Class
