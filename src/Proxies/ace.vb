Friend NotInheritable Class ace
    Friend Shared Function vba(o As Last) As Guid
        Return o.CAmAID
    End Function
End Class
