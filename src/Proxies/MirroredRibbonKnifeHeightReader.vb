''' <summary>
''' Returns the Insert's TCSmAngle number, which MirroredRibbonKnifeHeightWriter assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonKnifeHeightReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.TCSmAngle
    End Function
End Class
