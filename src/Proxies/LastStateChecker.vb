''' <summary>
''' IsValid returns Established, the same flag LastStateCheck and LastStateReader return.
''' </summary>
Friend NotInheritable Class LastStateChecker
    Friend Shared Function IsValid(last As Last) As Boolean
        Return last.Established
    End Function
End Class
