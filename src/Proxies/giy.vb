''' <summary>
''' Reads back the Insert's DMlCSmHeight linear dimension with no conversion step.
''' </summary>
Friend NotInheritable Class giy
    Friend Shared Function ahny(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSmHeight
    End Function
End Class
