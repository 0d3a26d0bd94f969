''' <summary>
''' Returns the Insert's A3CSmAngle as a Double; RibbonKnifeHeightWriter sets it.
''' </summary>
Friend NotInheritable Class RibbonKnifeHeightReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.A3CSmAngle
    End Function
End Class
