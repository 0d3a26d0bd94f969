''' <summary>
''' Apply stores the given LinearDimension in the Insert's DA1Depth member, replacing it.
''' </summary>
Friend NotInheritable Class AltCenterArrowSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1Depth = value
    End Sub
End Class
