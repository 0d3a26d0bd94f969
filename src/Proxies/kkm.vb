''' <summary>
''' Writes the given linear dimension into the Last's DCAlpxyCPp property as given.
''' </summary>
Friend NotInheritable Class kkm
    Friend Shared Sub apqy(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlpxyCPp = value
    End Sub
End Class
