''' <summary>
''' SetPoint assigns an Insert's FirstMarkerCenter, which FirstMarkerCenterReader reads back.
''' </summary>
Friend NotInheritable Class FirstMarkerCenterWriter
    Friend Shared Sub SetPoint(o As Insert, value As Rhino.Geometry.Point3d)
        o.FirstMarkerCenter = value
    End Sub
End Class
