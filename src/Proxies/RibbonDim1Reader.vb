''' <summary>
''' Reads DA3Depth from the Insert; RibbonValue1 reads the matching A3Depth number.
''' </summary>
Friend NotInheritable Class RibbonDim1Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3Depth
    End Function
End Class
