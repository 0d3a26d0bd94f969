Friend NotInheritable Class gaq
    ''' <summary>
    ''' Returns the DArchLength LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agxm(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DArchLength
    End Function
End Class
