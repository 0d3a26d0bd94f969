''' <summary>
''' Apply stores the dimension in DHCSmCPInner, which LipFront1Getter reads back.
''' </summary>
Friend NotInheritable Class LipFront1Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHCSmCPInner = value
    End Sub
End Class
