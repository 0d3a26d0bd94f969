''' <summary>
''' Assigns a LinearDimension to the Insert's DA2CSCenterOffset, the property HeightDimGetter reads
''' back.
''' </summary>
Friend NotInheritable Class HeightDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSCenterOffset = value
    End Sub
End Class
