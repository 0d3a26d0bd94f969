Friend NotInheritable Class gbj
    ''' <summary>
    ''' Returns the DHPosteriorDepth LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agyy(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHPosteriorDepth
    End Function
End Class
