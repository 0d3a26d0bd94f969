''' <summary>
''' Writes the passed linear dimension into the Last's DCAmpxyCPp property as given.
''' </summary>
Friend NotInheritable Class kke
    Friend Shared Sub apqi(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmpxyCPp = value
    End Sub
End Class
