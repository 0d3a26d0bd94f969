Friend NotInheritable Class gcy
    ''' <summary>
    ''' Returns the DHContactCSlCPOuter LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahcc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSlCPOuter
    End Function
End Class
