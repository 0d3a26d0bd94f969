''' <summary>
''' Apply overwrites the Insert's DA1CSlCPInner member with the given LinearDimension.
''' </summary>
Friend NotInheritable Class AltLipFront2Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSlCPInner = value
    End Sub
End Class
