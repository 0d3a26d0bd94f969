''' <summary>
''' Writes the supplied linear dimension into the Last's DTmTmc property as given.
''' </summary>
Friend NotInheritable Class kjf
    Friend Shared Sub apok(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTmTmc = value
    End Sub
End Class
