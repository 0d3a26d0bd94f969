''' <summary>
''' Apply stores the dimension in DHCSmCPOuter, which LipEnd1Getter reads back.
''' </summary>
Friend NotInheritable Class LipEnd1Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHCSmCPOuter = value
    End Sub
End Class
