Friend NotInheritable Class SelfHolder363
    Friend Shared Function GetValue(l As Last) As Rhino.Geometry.Plane
        Return l.CLbxyViewingPlane
    End Function
End Class
