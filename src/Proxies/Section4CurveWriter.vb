''' <summary>
''' Stores a NurbsCurve into the A2CS property of an Insert.
''' </summary>
Friend NotInheritable Class Section4CurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.A2CS = value
    End Sub
End Class
