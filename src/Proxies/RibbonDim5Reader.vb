''' <summary>
''' Reads DA3CSmCPInner; RibbonValue5 reads the paired A3CSmCPInner number.
''' </summary>
Friend NotInheritable Class RibbonDim5Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSmCPInner
    End Function
End Class
