Friend NotInheritable Class WidthValueSource
    ''' <summary>
    ''' Returns the Last object's ToeWallCurveExitAngleVl value as a Double, unchanged by this
    ''' wrapper.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleVl
    End Function
End Class
