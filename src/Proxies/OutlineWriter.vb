''' <summary>
''' Sets TopEdge on an Insert, the curve that OutlineReader returns.
''' </summary>
Friend NotInheritable Class OutlineWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TopEdge = value
    End Sub
End Class
