''' <summary>
''' IsDefault returns the same Established flag that LastStateCheck.IsSet returns.
''' </summary>
Friend NotInheritable Class LastStateReader
    Friend Shared Function IsDefault(o As Last) As Boolean
        Return o.Established
    End Function
End Class
