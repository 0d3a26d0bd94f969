''' <summary>
''' Sets the Last's DCAlpxyCPa to the supplied linear dimension, replacing its value.
''' </summary>
Friend NotInheritable Class kko
    Friend Shared Sub aprc(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlpxyCPa = value
    End Sub
End Class
