Friend NotInheritable Class UnitVectorProvider
    Friend Shared Function GetZAxis() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
    Friend Shared Function GetVector() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
    Friend Shared Function [Get]() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
End Class
