''' <summary>
''' Returns DTCSCenterOffset of an Insert as a LinearDimension.
''' </summary>
Friend NotInheritable Class Dimension6Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSCenterOffset
    End Function
End Class
