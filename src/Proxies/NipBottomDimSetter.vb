''' <summary>
''' Assigns the given linear dimension to an Insert's DA2CSmCPTangent; NipBottomDimGetter reads the
''' same member back.
''' </summary>
Friend NotInheritable Class NipBottomDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSmCPTangent = value
    End Sub
End Class
