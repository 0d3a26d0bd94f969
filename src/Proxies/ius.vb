''' <summary>
''' Returns the Last's MedialSurfacingCurveMaxPercentOfBallGirthToMove Double, unchanged.
''' </summary>
Friend NotInheritable Class ius
    Friend Shared Function amlk(o As Last) As Double
        Return o.MedialSurfacingCurveMaxPercentOfBallGirthToMove
    End Function
End Class
