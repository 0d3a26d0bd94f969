''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSlCPOuter member.
''' </summary>
Friend NotInheritable Class AltLipEnd2Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSlCPOuter
    End Function
End Class
