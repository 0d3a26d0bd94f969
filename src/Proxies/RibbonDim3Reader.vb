''' <summary>
''' Reads DA3CSlHeight; RibbonValue3 reads its paired number, A3CSlHeight.
''' </summary>
Friend NotInheritable Class RibbonDim3Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSlHeight
    End Function
End Class
