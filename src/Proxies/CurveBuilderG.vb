''' <summary>
''' Stores a LinearDimension in the DIGCmQzRatioC1Cm member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderG
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCmQzRatioC1Cm = value
    End Sub
End Class
