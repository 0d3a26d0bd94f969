Friend NotInheritable Class acs
    Friend Shared Function vcc(o As Last) As Guid
        Return o.CAmExtensionID
    End Function
End Class
