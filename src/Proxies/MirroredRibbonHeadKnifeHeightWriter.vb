''' <summary>
''' Assigns the Insert's TCSlAngle number, which MirroredRibbonHeadKnifeHeightReader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonHeadKnifeHeightWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.TCSlAngle = value
    End Sub
End Class
