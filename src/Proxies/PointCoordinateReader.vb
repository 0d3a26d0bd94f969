''' <summary>
''' Returns only the X coordinate of a System.Drawing.Point.
''' </summary>
Friend NotInheritable Class PointCoordinateReader
    Friend Shared Function Read(p As System.Drawing.Point) As Integer
        Return p.X
    End Function
End Class
