''' <summary>
''' Returns the Point3d ThymbolHoleCenter of the given Last.
''' </summary>
Friend NotInheritable Class MarkerPointReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.Point3d
        Return o.ThymbolHoleCenter
    End Function
End Class
