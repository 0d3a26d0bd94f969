Friend NotInheritable Class gbh
    ''' <summary>
    ''' Returns the DInstepLength LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agyu(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DInstepLength
    End Function
End Class
