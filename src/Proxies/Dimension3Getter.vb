''' <summary>
''' Returns DA3CSCenterOffset of an Insert as a LinearDimension.
''' </summary>
Friend NotInheritable Class Dimension3Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSCenterOffset
    End Function
End Class
