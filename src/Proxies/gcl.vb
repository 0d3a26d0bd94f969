Friend NotInheritable Class gcl
    ''' <summary>
    ''' Returns the DHContactCSmHeight LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahbc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSmHeight
    End Function
End Class
