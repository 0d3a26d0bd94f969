Friend NotInheritable Class gbb
    ''' <summary>
    ''' Returns the DRearFootTwistLengthAsPercentLastLength RadialDimension stored on the given
    ''' Insert object.
    ''' </summary>
    Friend Shared Function agyi(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DRearFootTwistLengthAsPercentLastLength
    End Function
End Class
