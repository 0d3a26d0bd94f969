''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSlCPInner member.
''' </summary>
Friend NotInheritable Class AltLipFront2Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSlCPInner
    End Function
End Class
