''' <summary>
''' Assigns the supplied linear dimension to the Last's DHcHf, overwriting the prior value.
''' </summary>
Friend NotInheritable Class kjl
    Friend Shared Sub apow(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHcHf = value
    End Sub
End Class
