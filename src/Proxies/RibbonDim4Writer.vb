''' <summary>
''' Writes DA3CSCenterOffset on the Insert, which RibbonDim4Reader reads back.
''' </summary>
Friend NotInheritable Class RibbonDim4Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSCenterOffset = value
    End Sub
End Class
