''' <summary>
''' Sets the Last's DIlIc to the given linear dimension, replacing its value.
''' </summary>
Friend NotInheritable Class kjh
    Friend Shared Sub apoo(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIlIc = value
    End Sub
End Class
