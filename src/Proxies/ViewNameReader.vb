''' <summary>
''' Both members return the Bottom's HeelProfileLocalPlane, which is a Plane and not a name.
''' </summary>
Friend NotInheritable Class ViewNameReader
    Friend Shared Function GetPlane(b As Bottom) As Rhino.Geometry.Plane
        Return b.HeelProfileLocalPlane
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Plane
        Return b.HeelProfileLocalPlane
    End Function
End Class
