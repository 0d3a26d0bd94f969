Friend NotInheritable Class gdh
    ''' <summary>
    ''' Returns the DHDepth LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahcu(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHDepth
    End Function
End Class
