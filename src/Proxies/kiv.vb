''' <summary>
''' Assigns the supplied linear dimension to the Last's DHlHf, replacing the prior value.
''' </summary>
Friend NotInheritable Class kiv
    Friend Shared Sub apnq(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHlHf = value
    End Sub
End Class
