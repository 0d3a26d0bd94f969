''' <summary>
''' Every member of VectorNormalizer calls Vector3d.Reverse on the caller's vector, which is passed
''' ByRef. Each one flips the vector's direction in place and returns Reverse's Boolean, and none
''' changes the length. For example, (1,-2,3) becomes (-1,2,-3). VectorNormalizer2 instead widens a
''' single-precision Vector3f into a double-precision Vector3d.
''' </summary>
Friend NotInheritable Class VectorNormalizer
    Friend Shared Function Normalize(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Reverse()
    End Function
    Friend Shared Function Unitize(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Reverse()
    End Function
    Friend Shared Function van(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Reverse()
    End Function
    Friend Shared Function Apply(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Reverse()
    End Function
    Friend Shared Function Reverse(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Reverse()
    End Function
    Friend Shared Function Flip(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Reverse()
    End Function
End Class
Friend NotInheritable Class VectorNormalizer2
    Friend Shared Function aylz(vector As Rhino.Geometry.Vector3f) As Rhino.Geometry.Vector3d
        Return New Rhino.Geometry.Vector3d(vector)
    End Function
End Class
