''' <summary>
''' Stores the supplied linear dimension in the Last's DBallWidth property unchanged.
''' </summary>
Friend NotInheritable Class kjb
    Friend Shared Sub apoc(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DBallWidth = value
    End Sub
End Class
