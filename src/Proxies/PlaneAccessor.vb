''' <summary>
''' Two readers return an Insert's local planes; PlaneAccessor1 gives MmLocalPlane.
''' </summary>
Friend NotInheritable Class PlaneAccessor1
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Plane
        Return o.MmLocalPlane
    End Function
End Class
''' <summary>
''' Returns the Insert's TLocalPlane instead.
''' </summary>
Friend NotInheritable Class PlaneAccessor2
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Plane
        Return o.TLocalPlane
    End Function
End Class
