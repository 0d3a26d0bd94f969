''' <summary>
''' Returns the Point3d held in CToepxzMidPoint, by value.
''' </summary>
Friend NotInheritable Class LastToePointReader
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.CToepxzMidPoint
    End Function
End Class
