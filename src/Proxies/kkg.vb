''' <summary>
''' Sets the Last's DCAmpxyCPa to the given linear dimension, replacing the old one.
''' </summary>
Friend NotInheritable Class kkg
    Friend Shared Sub apqm(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmpxyCPa = value
    End Sub
End Class
