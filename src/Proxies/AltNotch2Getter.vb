''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSmCPTangent member.
''' </summary>
Friend NotInheritable Class AltNotch2Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSmCPTangent
    End Function
End Class
