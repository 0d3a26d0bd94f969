''' <summary>
''' Stores a NurbsCurve into the A1CS property of an Insert.
''' </summary>
Friend NotInheritable Class Section3CurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.A1CS = value
    End Sub
End Class
