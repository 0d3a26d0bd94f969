''' <summary>
''' Assigns a LinearDimension to an Insert's DA2CSmHeight, replacing the previous one.
''' </summary>
Friend NotInheritable Class SpotADimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSmHeight = value
    End Sub
End Class
