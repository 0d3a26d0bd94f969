''' <summary>
''' Reads a Last's Kp point; PointHolder02 reads Mc.
''' </summary>
Friend NotInheritable Class PointHolder01
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.Kp
    End Function
End Class

''' <summary>
''' Returns the Last's Mc point as stored.
''' </summary>
Friend NotInheritable Class PointHolder02
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.Mc
    End Function
End Class
