Friend NotInheritable Class gbl
    ''' <summary>
    ''' Returns the DHContactDepth LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agzc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactDepth
    End Function
End Class
