Friend NotInheritable Class aco
    Friend Shared Function vbu(o As Last) As Guid
        Return o.CLbfID
    End Function
End Class
