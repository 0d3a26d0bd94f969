''' <summary>
''' Returns the Insert's TCSlAngle number, which MirroredRibbonHeadKnifeHeightWriter assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonHeadKnifeHeightReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSlAngle
    End Function
End Class
