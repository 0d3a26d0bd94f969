''' <summary>
''' Returns the Insert's DMlCSlHeight linear dimension, paired with the setter in giz.
''' </summary>
Friend NotInheritable Class gja
    Friend Shared Function ahoc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSlHeight
    End Function
End Class
