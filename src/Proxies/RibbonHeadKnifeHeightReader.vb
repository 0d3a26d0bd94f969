''' <summary>
''' Returns the Insert's A3CSlAngle number; RibbonHeadKnifeHeightWriter sets it.
''' </summary>
Friend NotInheritable Class RibbonHeadKnifeHeightReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSlAngle
    End Function
End Class
