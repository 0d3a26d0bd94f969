''' <summary>
''' Returns the OverallBallWidth Double of the given Last.
''' </summary>
Friend NotInheritable Class HoleValueReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallBallWidth
    End Function
End Class
