''' <summary>
''' Returns the Last's CHpExtensionID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class osh
    Friend Shared Function aygh(o As Last) As Guid
        Return o.CHpExtensionID
    End Function
End Class
