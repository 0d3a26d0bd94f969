''' <summary>
''' Writes value into the insert's TopEdgePulled, which ContourCurveSource returns.
''' </summary>
Friend NotInheritable Class ClosedOutlineWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TopEdgePulled = value
    End Sub
End Class
