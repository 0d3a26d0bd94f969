''' <summary>
''' Stores a NurbsCurve into the HCS property of an Insert.
''' </summary>
Friend NotInheritable Class Section2CurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HCS = value
    End Sub
End Class
