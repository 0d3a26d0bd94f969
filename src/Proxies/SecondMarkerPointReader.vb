''' <summary>
''' Returns an Insert's SecondMarkerPoint; Point3d is a structure, so callers get a copy.
''' </summary>
Friend NotInheritable Class SecondMarkerPointReader
    Friend Shared Function GetPoint(o As Insert) As Rhino.Geometry.Point3d
        Return o.SecondMarkerPoint
    End Function
End Class
