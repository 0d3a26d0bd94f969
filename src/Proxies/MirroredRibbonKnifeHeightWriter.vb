''' <summary>
''' Assigns the Insert's TCSmAngle number, which MirroredRibbonKnifeHeightReader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonKnifeHeightWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.TCSmAngle = value
    End Sub
End Class
