Friend NotInheritable Class gbd
    ''' <summary>
    ''' Returns the DThreeQuarterOrthoticRotationFromBallLine RadialDimension stored on the given
    ''' Insert object.
    ''' </summary>
    Friend Shared Function agym(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DThreeQuarterOrthoticRotationFromBallLine
    End Function
End Class
