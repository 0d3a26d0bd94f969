''' <summary>
''' Sets an Insert's SecondMarkerPoint, the value SecondMarkerPointReader reads back.
''' </summary>
Friend NotInheritable Class SecondMarkerPointWriter
    Friend Shared Sub SetPoint(o As Insert, value As Rhino.Geometry.Point3d)
        o.SecondMarkerPoint = value
    End Sub
End Class
