''' <summary>
''' Returns the last's CAStLocalPlane; because Plane is a structure, callers receive a copy.
''' </summary>
Friend NotInheritable Class UpperPlaneReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.Plane
        Return o.CAStLocalPlane
    End Function
End Class
