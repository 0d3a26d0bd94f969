''' <summary>
''' Reads the Insert's DA3CSlCPOuter dimension; RibbonDim10Writer writes the same field.
''' </summary>
Friend NotInheritable Class RibbonDim10Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSlCPOuter
    End Function
End Class
