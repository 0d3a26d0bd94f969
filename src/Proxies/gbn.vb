Friend NotInheritable Class gbn
    ''' <summary>
    ''' Returns the DTAnteriorDepth LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agzg(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTAnteriorDepth
    End Function
End Class
