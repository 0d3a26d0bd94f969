''' <summary>
''' Returns the Insert's DMlCSCenterOffset linear dimension directly from the property.
''' </summary>
Friend NotInheritable Class gjc
    Friend Shared Function ahog(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSCenterOffset
    End Function
End Class
