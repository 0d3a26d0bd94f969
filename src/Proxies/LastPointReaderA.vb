''' <summary>
''' Returns the last's MPJ1S point; LastPointReaderB returns MPJ5S instead.
''' </summary>
Friend NotInheritable Class LastPointReaderA
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.MPJ1S
    End Function
End Class
