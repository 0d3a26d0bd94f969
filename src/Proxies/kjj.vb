''' <summary>
''' Stores the passed linear dimension in the Last's DImIc property unchanged.
''' </summary>
Friend NotInheritable Class kjj
    Friend Shared Sub apos(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DImIc = value
    End Sub
End Class
