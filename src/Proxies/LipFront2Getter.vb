''' <summary>
''' Returns DHCSlCPInner from the Insert, the dimension that LipFront2Setter stores.
''' </summary>
Friend NotInheritable Class LipFront2Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSlCPInner
    End Function
End Class
