''' <summary>
''' Returns the PrintPrepForm's PrintPrepLinkLabel241 link label for callers to use.
''' </summary>
Friend NotInheritable Class HeaderControlAccessor
    Friend Shared Function GetControl(ByVal f As PrintPrepForm) As LinkLabel
        Return f.PrintPrepLinkLabel241
    End Function
End Class
