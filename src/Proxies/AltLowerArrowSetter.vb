''' <summary>
''' Apply overwrites the Insert's DA1CSmHeight member with the given LinearDimension.
''' </summary>
Friend NotInheritable Class AltLowerArrowSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSmHeight = value
    End Sub
End Class
