''' <summary>
''' Stores a LinearDimension in the DIGCmQzRatio member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderF
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCmQzRatio = value
    End Sub
End Class
