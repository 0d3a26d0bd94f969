''' <summary>
''' Returns the Last's TmCSLocalPlane; Plane is a structure, so callers receive a copy.
''' </summary>
Friend NotInheritable Class kem
    Friend Shared Function apey(o As Last) As Rhino.Geometry.Plane
        Return o.TmCSLocalPlane
    End Function
End Class
