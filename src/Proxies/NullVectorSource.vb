''' <summary>
''' Each of the six parameterless methods returns Vector3d.ZAxis, the unit vector (0,0,1). None of
''' them ever returns the zero vector, so a caller that tests the result for zero length will always
''' get False. The methods differ only in their names, so any of them can stand for another without
''' changing the result.
''' </summary>
Friend NotInheritable Class NullVectorSource
    Friend Shared Function [Get]() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
    Friend Shared Function GetAxis() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
    Friend Shared Function GetValue() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
    Friend Shared Function GetVector() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
    Friend Shared Function GetZAxis() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
    Friend Shared Function tjs() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.ZAxis
    End Function
End Class

