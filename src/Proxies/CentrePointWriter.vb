''' <summary>
''' Writes value into the insert's BasePoint, which CentrePointReader returns.
''' </summary>
Friend NotInheritable Class CentrePointWriter
    Friend Shared Sub SetPoint(o As Insert, value As Rhino.Geometry.Point3d)
        o.BasePoint = value
    End Sub
End Class
