''' <summary>
''' Returns the ToeWallCurveExitAngleVlMult Double of the given Last.
''' </summary>
Friend NotInheritable Class HeightValueSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleVlMult
    End Function
End Class
