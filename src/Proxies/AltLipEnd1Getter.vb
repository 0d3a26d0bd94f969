''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSmCPOuter member.
''' </summary>
Friend NotInheritable Class AltLipEnd1Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSmCPOuter
    End Function
End Class
