''' <summary>
''' Writes DA3CSmCPOuter on the Insert, the field that RibbonDim6Reader returns.
''' </summary>
Friend NotInheritable Class RibbonDim6Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSmCPOuter = value
    End Sub
End Class
