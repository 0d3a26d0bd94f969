Friend NotInheritable Class fud
    ''' <summary>
    ''' Returns the MlLocalPlane Plane stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agkm(o As Insert) As Rhino.Geometry.Plane
        Return o.MlLocalPlane
    End Function
End Class
