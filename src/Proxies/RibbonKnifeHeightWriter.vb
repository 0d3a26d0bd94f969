''' <summary>
''' Writes a Double into A3CSmAngle, which RibbonKnifeHeightReader reads back.
''' </summary>
Friend NotInheritable Class RibbonKnifeHeightWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.A3CSmAngle = value
    End Sub
End Class
