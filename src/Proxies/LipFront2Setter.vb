''' <summary>
''' Apply stores the dimension in DHCSlCPInner, which LipFront2Getter reads back.
''' </summary>
Friend NotInheritable Class LipFront2Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHCSlCPInner = value
    End Sub
End Class
