''' <summary>
''' Reads the DA2CSlHeight linear dimension held by an Insert object.
''' </summary>
Friend NotInheritable Class SpotBDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSlHeight
    End Function
End Class
