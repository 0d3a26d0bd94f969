''' <summary>
''' Each class stores one local Plane on an Insert: 1 HContact, 2 H, 3 A1, 4 A2, 5 A3, 6 Ml, 7 Mm
''' and 8 T. Writers 1, 3, 5, 6, 7 and 8 share their number with the SidePlaneReader for the same
''' property, so a read-edit-write round trip uses one number for both classes. The Plane arrives
''' ByVal as a structure, so later changes to the caller's variable do not reach the Insert.
''' </summary>
Friend NotInheritable Class SidePlaneWriter1
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.HContactLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class SidePlaneWriter2
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.HLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class SidePlaneWriter3
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.A1LocalPlane = value
    End Sub
End Class
Friend NotInheritable Class SidePlaneWriter4
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.A2LocalPlane = value
    End Sub
End Class
Friend NotInheritable Class SidePlaneWriter5
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.A3LocalPlane = value
    End Sub
End Class
Friend NotInheritable Class SidePlaneWriter6
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.MlLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class SidePlaneWriter7
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.MmLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class SidePlaneWriter8
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.TLocalPlane = value
    End Sub
End Class
