''' <summary>
''' Reads the Y component of a System.Drawing.Point; Read and GetX both return it.
''' </summary>
Friend NotInheritable Class PointOffsetReader
    Friend Shared Function Read(p As System.Drawing.Point) As Integer
        Return p.Y
    End Function
    Friend Shared Function GetX(p As System.Drawing.Point) As Integer
        Return p.Y
    End Function
End Class
