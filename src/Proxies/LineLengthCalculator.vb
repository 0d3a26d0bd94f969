''' <summary>
''' Returns the distance between the line's start point and end point.
''' </summary>
Friend NotInheritable Class LineLengthCalculator
    Friend Shared Function GetLength(line As Rhino.Geometry.Line) As Double
        Return line.Length
    End Function
End Class
