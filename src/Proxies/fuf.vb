Friend NotInheritable Class fuf
    ''' <summary>
    ''' Returns the HContactLocalPlane Plane stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agkq(o As Insert) As Rhino.Geometry.Plane
        Return o.HContactLocalPlane
    End Function
End Class
