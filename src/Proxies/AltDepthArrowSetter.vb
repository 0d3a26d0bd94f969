''' <summary>
''' Apply overwrites the Insert's DA1CSCenterOffset member with the given LinearDimension.
''' </summary>
Friend NotInheritable Class AltDepthArrowSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSCenterOffset = value
    End Sub
End Class
