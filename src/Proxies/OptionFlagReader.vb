''' <summary>
''' Reports whether an Insert's IsShell flag is set.
''' </summary>
Friend NotInheritable Class OptionFlagReader
    Friend Shared Function IsSet(o As Insert) As Boolean
        Return o.IsShell
    End Function
End Class
