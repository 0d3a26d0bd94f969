''' <summary>
''' Returns DHCSmCPInner from the Insert, the dimension that LipFront1Setter stores.
''' </summary>
Friend NotInheritable Class LipFront1Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSmCPInner
    End Function
End Class
