''' <summary>
''' Stores the given NURBS curve as TProfileCS on an Insert, replacing the previous value.
''' </summary>
Friend NotInheritable Class EdgeCurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TProfileCS = value
    End Sub
End Class
