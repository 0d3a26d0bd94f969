''' <summary>
''' Apply overwrites the Insert's DA1CSlCPOuter member with the given LinearDimension.
''' </summary>
Friend NotInheritable Class AltLipEnd2Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSlCPOuter = value
    End Sub
End Class
