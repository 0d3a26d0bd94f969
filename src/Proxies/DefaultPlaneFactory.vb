''' <summary>
''' Each of the nine methods takes no input and returns the same unit X axis vector, (1, 0, 0). None
''' reads any geometry, so the result never depends on a curve or plane, even for names such as
''' GetNormal or GetTangent; upf, Invoke and the others can replace each other freely.
''' </summary>
Friend NotInheritable Class DefaultPlaneFactory
    Friend Shared Function Create() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function upf() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function GetVector() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function GetDefault() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function GetTangent() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function Invoke() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function GetNormal() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function GetXAxis() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
    Friend Shared Function GetDirection() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.XAxis
    End Function
End Class
