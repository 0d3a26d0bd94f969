Friend NotInheritable Class gcr
    ''' <summary>
    ''' Returns the DHContactCSmCPOuter LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahbo(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSmCPOuter
    End Function
End Class
