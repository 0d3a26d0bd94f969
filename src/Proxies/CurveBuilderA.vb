''' <summary>
''' Stores a LinearDimension in the DMlRollHeight member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderA
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DMlRollHeight = value
    End Sub
End Class
