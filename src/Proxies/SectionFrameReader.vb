Friend NotInheritable Class SectionFrameReader
    ''' <summary>
    ''' Returns the Last's Waist2GirthLocalPlane; as Plane is a structure, edits to the result stay
    ''' local.
    ''' </summary>
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Plane
        Return o.Waist2GirthLocalPlane
    End Function
End Class
