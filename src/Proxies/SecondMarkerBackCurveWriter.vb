''' <summary>
''' Stores a NurbsCurve in the SecondMarkerBackCurve property of an Insert.
''' </summary>
Friend NotInheritable Class SecondMarkerBackCurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SecondMarkerBackCurve = value
    End Sub
End Class
