''' <summary>
''' Sets the Insert's DMlCSmCPInner to the supplied linear dimension, replacing the old one.
''' </summary>
Friend NotInheritable Class gjd
    Friend Shared Sub ahoi(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSmCPInner = value
    End Sub
End Class
