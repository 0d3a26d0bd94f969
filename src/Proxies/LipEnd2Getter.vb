''' <summary>
''' Returns DHCSlCPOuter from the Insert, the dimension that LipEnd2Setter stores.
''' </summary>
Friend NotInheritable Class LipEnd2Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSlCPOuter
    End Function
End Class
