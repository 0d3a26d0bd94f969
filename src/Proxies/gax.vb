Friend NotInheritable Class gax
    ''' <summary>
    ''' Returns the DForeFootTwistLengthAsPercentLastLength RadialDimension stored on the given
    ''' Insert object.
    ''' </summary>
    Friend Shared Function agya(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DForeFootTwistLengthAsPercentLastLength
    End Function
End Class
