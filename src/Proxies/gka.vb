''' <summary>
''' Returns the Insert's DMmCSlHeight linear dimension, the value gjz writes.
''' </summary>
Friend NotInheritable Class gka
    Friend Shared Function ahqc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSlHeight
    End Function
End Class
