''' <summary>
''' Writes the passed linear dimension into the Last's DMlMlc property as given.
''' </summary>
Friend NotInheritable Class kix
    Friend Shared Sub apnu(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DMlMlc = value
    End Sub
End Class
