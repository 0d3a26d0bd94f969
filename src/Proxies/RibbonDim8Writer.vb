''' <summary>
''' Writes DA3CSmCPTangent on the Insert, the field that RibbonDim8Reader returns.
''' </summary>
Friend NotInheritable Class RibbonDim8Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSmCPTangent = value
    End Sub
End Class
