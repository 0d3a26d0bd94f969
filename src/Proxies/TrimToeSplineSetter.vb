''' <summary>
''' Assigns the curve to the insert's TrimToeSpline, which TrimToeSplineGetter reads.
''' </summary>
Friend NotInheritable Class TrimToeSplineSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TrimToeSpline = value
    End Sub
End Class
