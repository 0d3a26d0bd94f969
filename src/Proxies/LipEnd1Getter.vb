''' <summary>
''' Returns DHCSmCPOuter from the Insert, the dimension that LipEnd1Setter stores.
''' </summary>
Friend NotInheritable Class LipEnd1Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSmCPOuter
    End Function
End Class
