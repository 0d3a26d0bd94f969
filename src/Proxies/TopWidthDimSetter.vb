''' <summary>
''' Assigns a linear dimension to the insert's DA2Depth, which TopWidthDimGetter reads.
''' </summary>
Friend NotInheritable Class TopWidthDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2Depth = value
    End Sub
End Class
