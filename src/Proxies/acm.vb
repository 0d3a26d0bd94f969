Friend NotInheritable Class acm
    Friend Shared Function vbq(o As Last) As Guid
        Return o.CHlExtensionID
    End Function
End Class
