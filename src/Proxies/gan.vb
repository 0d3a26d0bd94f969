Friend NotInheritable Class gan
    ''' <summary>
    ''' Returns the HProfileLocalPlane Plane stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agxg(o As Insert) As Rhino.Geometry.Plane
        Return o.HProfileLocalPlane
    End Function
End Class
