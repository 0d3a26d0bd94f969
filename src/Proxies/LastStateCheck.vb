''' <summary>
''' IsSet returns the last's Established flag as stored.
''' </summary>
Friend NotInheritable Class LastStateCheck
    Friend Shared Function IsSet(o As Last) As Boolean
        Return o.Established
    End Function
End Class
