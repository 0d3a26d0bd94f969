''' <summary>
''' Returns the DA2CSCenterOffset LinearDimension of the given Insert; HeightDimSetter writes the
''' same property.
''' </summary>
Friend NotInheritable Class HeightDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSCenterOffset
    End Function
End Class
