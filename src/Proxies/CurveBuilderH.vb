''' <summary>
''' Stores a LinearDimension in the DIGClQzRatio member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderH
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGClQzRatio = value
    End Sub
End Class
