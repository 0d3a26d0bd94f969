''' <summary>
''' Reads the Insert's DMlDepth linear dimension, the value the matching setter class writes.
''' </summary>
Friend NotInheritable Class giw
    Friend Shared Function ahnu(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlDepth
    End Function
End Class
