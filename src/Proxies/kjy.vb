''' <summary>
''' Sets the Last's DCHMxyCPa to the passed linear dimension, replacing the prior value.
''' </summary>
Friend NotInheritable Class kjy
    Friend Shared Sub appw(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHMxyCPa = value
    End Sub
End Class
