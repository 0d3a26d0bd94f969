''' <summary>
''' Reports the Insert's FivePointMedialArchCurves flag as True or False.
''' </summary>
Friend NotInheritable Class RibbonSplitFlag
    Friend Shared Function Read(o As Insert) As Boolean
        Return o.FivePointMedialArchCurves
    End Function
End Class
