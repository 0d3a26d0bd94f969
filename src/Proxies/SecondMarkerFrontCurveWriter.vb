''' <summary>
''' Stores a NurbsCurve in the SecondMarkerFrontCurve property of an Insert.
''' </summary>
Friend NotInheritable Class SecondMarkerFrontCurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SecondMarkerFrontCurve = value
    End Sub
End Class
