''' <summary>
''' Reads DA3CSlCPInner; RibbonValue9 reads the paired A3CSlCPInner number.
''' </summary>
Friend NotInheritable Class RibbonDim9Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSlCPInner
    End Function
End Class
