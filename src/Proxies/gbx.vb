Friend NotInheritable Class gbx
    ''' <summary>
    ''' Returns the DHProfileCSCPInner LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahaa(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHProfileCSCPInner
    End Function
End Class
