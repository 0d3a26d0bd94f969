Friend NotInheritable Class gcf
    ''' <summary>
    ''' Returns the DTProfileCSAngle AngularDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahaq(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DTProfileCSAngle
    End Function
End Class
