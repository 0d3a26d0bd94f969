''' <summary>
''' Writes DA3CSmCPNormal on the Insert, which RibbonDim7Reader reads back.
''' </summary>
Friend NotInheritable Class RibbonDim7Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSmCPNormal = value
    End Sub
End Class
