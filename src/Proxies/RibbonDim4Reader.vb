''' <summary>
''' Reads DA3CSCenterOffset; RibbonValue4 supplies the paired A3CSCenterOffset number.
''' </summary>
Friend NotInheritable Class RibbonDim4Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3CSCenterOffset
    End Function
End Class
