''' <summary>
''' Four members that each unitize the caller's vector in place, since it is passed ByRef, and
''' return Unitize's result. That result is False when the vector cannot be unitized, such as a
''' zero-length vector.
''' </summary>
Friend NotInheritable Class VectorZeroTest
    Friend Shared Function Unitize(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Unitize()
    End Function
    Friend Shared Function upx(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Unitize()
    End Function
    Friend Shared Function Check(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Unitize()
    End Function
    Friend Shared Function Invoke(ByRef vector As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Unitize()
    End Function
End Class
