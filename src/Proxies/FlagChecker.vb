''' <summary>
''' NeedsCheck returns an Insert's HasBeenSculpted flag, true exactly when that flag is set.
''' </summary>
Friend NotInheritable Class FlagChecker
    Friend Shared Function NeedsCheck(o As Insert) As Boolean
        Return o.HasBeenSculpted
    End Function
End Class
