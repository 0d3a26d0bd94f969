''' <summary>
''' Stores a NurbsCurve into HProfileCS, the property that HeelCurveReader reads back.
''' </summary>
Friend NotInheritable Class HeelCurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HProfileCS = value
    End Sub
End Class
