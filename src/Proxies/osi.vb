''' <summary>
''' Returns the Last's CDpExtensionID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class osi
    Friend Shared Function aygj(o As Last) As Guid
        Return o.CDpExtensionID
    End Function
End Class
