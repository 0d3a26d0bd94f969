Friend NotInheritable Class gbq
    ''' <summary>
    ''' Returns the DTProfileCSCPPosterior LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agzm(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTProfileCSCPPosterior
    End Function
End Class
