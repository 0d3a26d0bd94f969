''' <summary>
''' Stores the given linear dimension in the Last's DCHlxyCPp property unchanged.
''' </summary>
Friend NotInheritable Class kka
    Friend Shared Sub apqa(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHlxyCPp = value
    End Sub
End Class
