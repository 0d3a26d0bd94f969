''' <summary>
''' Apply overwrites the Insert's DA1CSmCPOuter member with the given LinearDimension.
''' </summary>
Friend NotInheritable Class AltLipEnd1Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSmCPOuter = value
    End Sub
End Class
