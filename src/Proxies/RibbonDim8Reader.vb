''' <summary>
''' Reads DA3CSmCPTangent; RibbonValue8 reads the paired A3CSmCPTangent number.
''' </summary>
Friend NotInheritable Class RibbonDim8Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSmCPTangent
    End Function
End Class
