''' <summary>
''' GetPoint returns an Insert's FirstMarkerCenter point, which FirstMarkerCenterWriter sets.
''' </summary>
Friend NotInheritable Class FirstMarkerCenterReader
    Friend Shared Function GetPoint(o As Insert) As Rhino.Geometry.Point3d
        Return o.FirstMarkerCenter
    End Function
End Class
