''' <summary>
''' Assigns a linear dimension to the insert's DHCSlHeight, which UpperArrowGetter reads.
''' </summary>
Friend NotInheritable Class UpperArrowSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHCSlHeight = value
    End Sub
End Class
