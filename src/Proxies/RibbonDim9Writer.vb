''' <summary>
''' Writes DA3CSlCPInner on the Insert, which RibbonDim9Reader reads back.
''' </summary>
Friend NotInheritable Class RibbonDim9Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSlCPInner = value
    End Sub
End Class
