''' <summary>
''' Returns the Insert's DMmCSCenterOffset linear dimension straight from the property.
''' </summary>
Friend NotInheritable Class gkc
    Friend Shared Function ahqg(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSCenterOffset
    End Function
End Class
