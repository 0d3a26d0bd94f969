''' <summary>
''' Returns DMmCSCenterOffset of an Insert as a LinearDimension.
''' </summary>
Friend NotInheritable Class Dimension5Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSCenterOffset
    End Function
End Class
