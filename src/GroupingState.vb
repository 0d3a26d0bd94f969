Imports Rhino.Geometry

''' <summary>
''' Groups points by their X coordinate at the given scale.
''' </summary>
Friend Class GroupingState
    Public Property Scale As Double

    Public Function EvaluateScaled(pt As Point3d) As Double
        Return Math.Round(pt.X * Scale)
    End Function
End Class
