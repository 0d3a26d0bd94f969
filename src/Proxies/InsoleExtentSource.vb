''' <summary>
''' Returns the Point3d held in a Last's Op property.
''' </summary>
Friend NotInheritable Class InsoleExtentSource
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.Op
    End Function
End Class
