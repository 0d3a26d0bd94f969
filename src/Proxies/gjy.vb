''' <summary>
''' Reads back the Insert's DMmCSmHeight linear dimension with no conversion step.
''' </summary>
Friend NotInheritable Class gjy
    Friend Shared Function ahpy(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSmHeight
    End Function
End Class
