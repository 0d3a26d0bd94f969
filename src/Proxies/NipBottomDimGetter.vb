''' <summary>
''' Reads the linear dimension held in an Insert's DA2CSmCPTangent, returned without any change;
''' NipBottomDimSetter writes the same member.
''' </summary>
Friend NotInheritable Class NipBottomDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSmCPTangent
    End Function
End Class
