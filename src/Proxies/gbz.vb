Friend NotInheritable Class gbz
    ''' <summary>
    ''' Returns the DHProfileCSCPOuter LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahae(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHProfileCSCPOuter
    End Function
End Class
