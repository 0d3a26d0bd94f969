''' <summary>
''' Assigns a LinearDimension to an Insert's DA2CSlHeight, overwriting what was there.
''' </summary>
Friend NotInheritable Class SpotBDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSlHeight = value
    End Sub
End Class
