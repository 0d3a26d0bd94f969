''' <summary>
''' Apply overwrites the Insert's DA1CSmCPNormal member with the given LinearDimension.
''' </summary>
Friend NotInheritable Class AltNotch1Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSmCPNormal = value
    End Sub
End Class
