Friend NotInheritable Class gch
    ''' <summary>
    ''' Returns the DHProfileCSAngle AngularDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahau(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHProfileCSAngle
    End Function
End Class
