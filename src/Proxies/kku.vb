''' <summary>
''' Writes the supplied angular dimension into the Last's DAMl2 property as given.
''' </summary>
Friend NotInheritable Class kku
    Friend Shared Sub apro(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAMl2 = value
    End Sub
End Class
