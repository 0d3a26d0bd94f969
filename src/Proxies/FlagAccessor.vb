''' <summary>
''' Passes an Insert's IsShell flag through unchanged as the result.
''' </summary>
Friend NotInheritable Class FlagAccessor
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.IsShell
    End Function
End Class
