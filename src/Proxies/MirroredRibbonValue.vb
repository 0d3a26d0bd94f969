''' <summary>
''' Defines eight sealed classes, each with one Read method that returns a single Double field of an
''' Insert. The numbers 1 to 6, 9 and 10 pair each number with the linear dimension of the same
''' number in the MirroredRibbonDim readers. For example, Value4 returns TCSCenterOffset, while
''' MirroredRibbonDim4Reader returns the DTCSCenterOffset dimension. None of the classes hold state,
''' so callers pick a field by choosing the class.
''' </summary>
Friend NotInheritable Class MirroredRibbonValue1
    Friend Shared Function Read(o As Insert) As Double
        Return o.TDepth
    End Function
End Class
Friend NotInheritable Class MirroredRibbonValue2
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSmHeight
    End Function
End Class
Friend NotInheritable Class MirroredRibbonValue3
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSlHeight
    End Function
End Class
Friend NotInheritable Class MirroredRibbonValue4
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSCenterOffset
    End Function
End Class
Friend NotInheritable Class MirroredRibbonValue5
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSmCPInner
    End Function
End Class
Friend NotInheritable Class MirroredRibbonValue6
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSmCPOuter
    End Function
End Class
Friend NotInheritable Class MirroredRibbonValue9
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSlCPInner
    End Function
End Class
Friend NotInheritable Class MirroredRibbonValue10
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSlCPOuter
    End Function
End Class
