''' <summary>
''' Writes the Insert's DA3CSmCPInner dimension, which RibbonDim5Reader returns.
''' </summary>
Friend NotInheritable Class RibbonDim5Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSmCPInner = value
    End Sub
End Class
