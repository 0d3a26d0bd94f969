''' <summary>
''' Returns DA2CSCenterOffset of an Insert as a LinearDimension.
''' </summary>
Friend NotInheritable Class Dimension2Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSCenterOffset
    End Function
End Class
