Friend NotInheritable Class fue
    ''' <summary>
    ''' Returns the MmLocalPlane Plane stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agko(o As Insert) As Rhino.Geometry.Plane
        Return o.MmLocalPlane
    End Function
End Class
