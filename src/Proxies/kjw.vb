''' <summary>
''' Writes the supplied linear dimension into the Last's DCHMxyCPp property as given.
''' </summary>
Friend NotInheritable Class kjw
    Friend Shared Sub apps(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHMxyCPp = value
    End Sub
End Class
