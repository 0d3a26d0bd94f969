''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSmCPNormal member.
''' </summary>
Friend NotInheritable Class AltNotch1Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSmCPNormal
    End Function
End Class
