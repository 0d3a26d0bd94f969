''' <summary>
''' Returns DMlCSCenterOffset of an Insert as a LinearDimension.
''' </summary>
Friend NotInheritable Class Dimension4Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSCenterOffset
    End Function
End Class
