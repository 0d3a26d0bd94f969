''' <summary>
''' Writes a Double into A3CSlAngle, which RibbonHeadKnifeHeightReader reads back.
''' </summary>
Friend NotInheritable Class RibbonHeadKnifeHeightWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.A3CSlAngle = value
    End Sub
End Class
