''' <summary>
''' Writes the given dimension to DA1CSlHeight, the member AltUpperArrowGetter reads.
''' </summary>
Friend NotInheritable Class AltUpperArrowSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSlHeight = value
    End Sub
End Class
