''' <summary>
''' Reads DA3CSmCPNormal; RibbonValue7 reads the paired A3CSmCPNormal number.
''' </summary>
Friend NotInheritable Class RibbonDim7Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSmCPNormal
    End Function
End Class
