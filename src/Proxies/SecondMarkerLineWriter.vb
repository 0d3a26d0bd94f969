''' <summary>
''' Stores a NurbsCurve in the SecondMarkerLine property of an Insert.
''' </summary>
Friend NotInheritable Class SecondMarkerLineWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SecondMarkerLine = value
    End Sub
End Class
