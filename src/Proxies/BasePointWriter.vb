''' <summary>
''' Replaces the BasePoint of an Insert, the point that BasePointReader returns.
''' </summary>
Friend NotInheritable Class BasePointWriter
    Friend Shared Sub SetPoint(o As Insert, value As Rhino.Geometry.Point3d)
        o.BasePoint = value
    End Sub
End Class
