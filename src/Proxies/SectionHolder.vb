Friend NotInheritable Class SectionHolder
    ''' <summary>
    ''' Returns the Last's CLtLocalPlane as a Plane value; altering it leaves the Last unchanged.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.CLtLocalPlane
    End Function
End Class
