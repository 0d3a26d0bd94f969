''' <summary>
''' Returns the given Last's HCQ as a Rhino Point3d, unchanged.
''' </summary>
Friend NotInheritable Class LastHeelPointReader
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.HCQ
    End Function
End Class
