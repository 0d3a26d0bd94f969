''' <summary>
''' Apply overwrites the Insert's DA1CSmCPInner member with the given LinearDimension.
''' </summary>
Friend NotInheritable Class AltLipFront1Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSmCPInner = value
    End Sub
End Class
