''' <summary>
''' Stores a NurbsCurve into the Insert's Spine, the same property that GuideCurveReader.GetCurve
''' reads.
''' </summary>
Friend NotInheritable Class GuideCurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.Spine = value
    End Sub
End Class
