''' <summary>
''' Returns the last's MPJ5S point; LastPointReaderA returns MPJ1S instead.
''' </summary>
Friend NotInheritable Class LastPointReaderB
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.MPJ5S
    End Function
End Class
