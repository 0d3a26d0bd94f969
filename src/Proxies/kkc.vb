''' <summary>
''' Assigns the supplied linear dimension to the Last's DCHlxyCPa, overwriting its value.
''' </summary>
Friend NotInheritable Class kkc
    Friend Shared Sub apqe(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHlxyCPa = value
    End Sub
End Class
