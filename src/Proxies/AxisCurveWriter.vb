''' <summary>
''' Stores the given NURBS curve as an Insert's BallLine, replacing the curve it held before.
''' </summary>
Friend NotInheritable Class AxisCurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.BallLine = value
    End Sub
End Class
