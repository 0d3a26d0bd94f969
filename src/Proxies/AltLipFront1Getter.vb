''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSmCPInner member.
''' </summary>
Friend NotInheritable Class AltLipFront1Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSmCPInner
    End Function
End Class
