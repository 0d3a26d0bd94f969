''' <summary>
''' Reads DA3CSmCPOuter; RibbonValue6 reads the paired A3CSmCPOuter number.
''' </summary>
Friend NotInheritable Class RibbonDim6Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSmCPOuter
    End Function
End Class
