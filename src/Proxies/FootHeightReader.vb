''' <summary>
''' Returns AverageMalleolusHeight, as FootMeasure12 and FootValueReader07 also do.
''' </summary>
Friend NotInheritable Class FootHeightReader
    Friend Shared Function GetHeight(o As Foot) As Double
        Return o.AverageMalleolusHeight
    End Function
End Class
