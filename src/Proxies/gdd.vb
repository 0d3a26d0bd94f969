Friend NotInheritable Class gdd
    ''' <summary>
    ''' Returns the DHContactCSmAngle AngularDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahcm(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHContactCSmAngle
    End Function
End Class
