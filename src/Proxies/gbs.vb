Friend NotInheritable Class gbs
    ''' <summary>
    ''' Returns the DTProfileCSCPAnterior LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agzq(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTProfileCSCPAnterior
    End Function
End Class
