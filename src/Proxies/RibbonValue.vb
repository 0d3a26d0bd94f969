''' <summary>
''' Ten readers, each returning one A3 number from an Insert as a Double. Each RibbonValueN pairs
''' with RibbonDimN: it reads the plain number whose name is the dimension field without its leading
''' D, so RibbonValue1 reads A3Depth beside DA3Depth.
''' </summary>
Friend NotInheritable Class RibbonValue1
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3Depth
    End Function
End Class
''' <summary>
''' Reads A3CSmHeight, which pairs with RibbonDim2's DA3CSmHeight.
''' </summary>
Friend NotInheritable Class RibbonValue2
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSmHeight
    End Function
End Class
Friend NotInheritable Class RibbonValue3
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSlHeight
    End Function
End Class
Friend NotInheritable Class RibbonValue4
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSCenterOffset
    End Function
End Class
''' <summary>
''' Values 5 to 8 read the A3CSm Inner, Outer, Normal and Tangent numbers, in that order.
''' </summary>
Friend NotInheritable Class RibbonValue5
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSmCPInner
    End Function
End Class
Friend NotInheritable Class RibbonValue6
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSmCPOuter
    End Function
End Class
Friend NotInheritable Class RibbonValue7
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSmCPNormal
    End Function
End Class
Friend NotInheritable Class RibbonValue8
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSmCPTangent
    End Function
End Class
''' <summary>
''' Values 9 and 10 read the A3CSl Inner and Outer numbers.
''' </summary>
Friend NotInheritable Class RibbonValue9
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSlCPInner
    End Function
End Class
Friend NotInheritable Class RibbonValue10
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSlCPOuter
    End Function
End Class
