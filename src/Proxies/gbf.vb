Friend NotInheritable Class gbf
    ''' <summary>
    ''' Returns the DThreeQuarterOrthoticPercentDistanceBehindBallLine RadialDimension stored on the
    ''' given Insert object.
    ''' </summary>
    Friend Shared Function agyq(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DThreeQuarterOrthoticPercentDistanceBehindBallLine
    End Function
End Class
