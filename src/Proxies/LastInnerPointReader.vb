''' <summary>
''' Returns the given last's Mm point; a Nothing last raises NullReferenceException.
''' </summary>
Friend NotInheritable Class LastInnerPointReader
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.Mm
    End Function
End Class
