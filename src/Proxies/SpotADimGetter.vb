''' <summary>
''' Reads the DA2CSmHeight linear dimension held by an Insert object.
''' </summary>
Friend NotInheritable Class SpotADimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSmHeight
    End Function
End Class
