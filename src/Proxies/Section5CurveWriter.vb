''' <summary>
''' Stores a NurbsCurve into the A3CS property of an Insert.
''' </summary>
Friend NotInheritable Class Section5CurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.A3CS = value
    End Sub
End Class
