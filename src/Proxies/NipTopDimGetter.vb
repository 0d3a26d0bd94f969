''' <summary>
''' Reads the linear dimension held in an Insert's DA2CSmCPNormal, returned without any change;
''' NipTopDimSetter writes the same member.
''' </summary>
Friend NotInheritable Class NipTopDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSmCPNormal
    End Function
End Class
