''' <summary>
''' Assigns the passed linear dimension to the Last's DTlTlc, replacing the prior one.
''' </summary>
Friend NotInheritable Class kjd
    Friend Shared Sub apog(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTlTlc = value
    End Sub
End Class
