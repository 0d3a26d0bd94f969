Friend NotInheritable Class gav
    ''' <summary>
    ''' Returns the DForeFootTwistAngle RadialDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agxw(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DForeFootTwistAngle
    End Function
End Class
