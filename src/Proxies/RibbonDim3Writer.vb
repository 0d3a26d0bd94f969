''' <summary>
''' Writes DA3CSlHeight on the Insert, the field that RibbonDim3Reader returns.
''' </summary>
Friend NotInheritable Class RibbonDim3Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSlHeight = value
    End Sub
End Class
