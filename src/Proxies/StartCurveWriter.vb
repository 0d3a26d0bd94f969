''' <summary>
''' Stores a NurbsCurve as the Insert's SandalBottomEdgePosterior, replacing the old one.
''' </summary>
Friend NotInheritable Class StartCurveWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalBottomEdgePosterior = value
    End Sub
End Class
