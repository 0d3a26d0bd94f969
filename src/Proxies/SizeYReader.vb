''' <summary>
''' Returns the Last's OverallBallWidth as its size along Y, read directly.
''' </summary>
Friend NotInheritable Class SizeYReader
    Friend Shared Function GetSizeY(o As Last) As Double
        Return o.OverallBallWidth
    End Function
End Class
