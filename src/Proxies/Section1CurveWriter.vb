''' <summary>
''' Stores a NurbsCurve into the HContactCS property of an Insert.
''' </summary>
Friend NotInheritable Class Section1CurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HContactCS = value
    End Sub
End Class
