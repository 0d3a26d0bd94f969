''' <summary>
''' Reads an Insert's PatchedFootbed flag and returns it unchanged.
''' </summary>
Friend NotInheritable Class PatchModeFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.PatchedFootbed
    End Function
End Class
