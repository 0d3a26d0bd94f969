''' <summary>
''' Apply stores the dimension in DHCSlCPOuter, which LipEnd2Getter reads back.
''' </summary>
Friend NotInheritable Class LipEnd2Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHCSlCPOuter = value
    End Sub
End Class
