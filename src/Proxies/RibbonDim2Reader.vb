''' <summary>
''' Reads DA3CSmHeight; RibbonValue2 reads the paired A3CSmHeight number.
''' </summary>
Friend NotInheritable Class RibbonDim2Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSmHeight
    End Function
End Class
